Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

''' <summary>
''' SOAP client of the crmWS web service, the data path of DBSetting.Method "WS". DataAccess.GetWS
''' sets Url (ConnectString and "crmWS.asmx"), Timeout and the proxy. Document/literal wrapped in
''' the namespace http://tempuri.org/ that the result classes of ClientFactoryXmlResults.vb carry:
''' each argument is a child element named after its parameter, typed DataSets travel as schema
''' and diffgram, and SOAPAction is http://tempuri.org/ and the method name.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="crmWSSoap", [Namespace]:="http://tempuri.org/")>  _
Public Class crmWS
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    ''' <summary>
    ''' GetToken2 sends four strings, in the order key, installId, userName and password, and
    ''' returns the one string the service answers with. It is the only method in this class that
    ''' does not take a token as its first argument. Each of the other methods passes a token string
    ''' first, ahead of its own arguments.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetToken2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetToken2(ByVal key As String, ByVal installId As String, ByVal userName As String, ByVal password As String) As String
        ' Invoke blocks the calling thread until the response arrives or Timeout runs out. The
        ' name passed in must equal this function's name, because Invoke looks up the SOAP
        ' attribute and parameter list by that name on this class. The array must hold the
        ' arguments in declared order, because they are matched by position. A SOAP fault comes
        ' back as a SoapException, and a network failure or timeout as a WebException. Both are
        ' thrown out of this call.
        Dim results() As Object = Me.Invoke("GetToken2", New Object() {key, installId, userName, password})
        ' Element 0 of the results array is the return value. If the response carries no value,
        ' the caller gets Nothing, so test the token for Nothing before passing it on.
        Return CType(results(0),String)
    End Function

    ''' <summary>
    ''' ExecSQL2 sends the SQL text as the content of its sql element. Characters such as &lt; and
    ''' &amp; are escaped in transit and arrive as written. Nothing on this side inspects, builds or
    ''' limits the statement. The Boolean is whatever the service reports.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExecSQL2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ExecSQL2(ByVal token As String, ByVal sql As String) As Boolean
        Dim results() As Object = Me.Invoke("ExecSQL2", New Object() {token, sql})
        ' With Option Strict Off, CType from Object to Boolean goes through the Visual Basic
        ' runtime conversion. That conversion turns Nothing into False, so a missing value reads
        ' as False rather than throwing.
        Return CType(results(0),Boolean)
    End Function

    ''' <summary>
    ''' ExecSQL2Scalar declares its result as Object, so the response element is read according to
    ''' its xsi:type attribute. A typed value comes back as the matching CLR type, such as Integer
    ''' for xsd:int or String for xsd:string. An element without a type annotation comes back as an
    ''' array of XmlNode. Callers should convert the value explicitly rather than assume one type.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExecSQL2Scalar", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ExecSQL2Scalar(ByVal token As String, ByVal sql As String) As Object
        Dim results() As Object = Me.Invoke("ExecSQL2Scalar", New Object() {token, sql})
        ' The cast to Object leaves the deserialized value exactly as it came.
        Return CType(results(0),Object)
    End Function

    ''' <summary>
    ''' getDataSetWS2 returns an untyped DataSet rebuilt from the schema and diffgram in the
    ''' response. Its tables and column types are whatever that schema declares. Each call returns a
    ''' new object that shares nothing with earlier results.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getDataSetWS2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function getDataSetWS2(ByVal token As String, ByVal sql As String) As System.Data.DataSet
        Dim results() As Object = Me.Invoke("getDataSetWS2", New Object() {token, sql})
        ' A response without a DataSet gives Nothing. An object of another type raises
        ' InvalidCastException here instead of being returned.
        Return CType(results(0),System.Data.DataSet)
    End Function

    ''' <summary>
    ''' loadUser3 sends only the token and no user reference. The UserData it returns is
    ''' deserialized fresh on every call, so edits to one instance do not affect another.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/loadUser3", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function loadUser3(ByVal token As String) As UserData
        Dim results() As Object = Me.Invoke("loadUser3", New Object() {token})
        Return CType(results(0),UserData)
    End Function

    ''' <summary>
    ''' saveUser3 sends the changed UserData and then currentUserRef, after the token. All three are
    ''' matched by position in the array below, so any new or reordered parameter must change the
    ''' signature and this array together.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/saveUser3", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function saveUser3(ByVal token As String, ByVal changes As UserData, ByVal currentUserRef As String) As Boolean
        Dim results() As Object = Me.Invoke("saveUser3", New Object() {token, changes, currentUserRef})
        ' False from the service and False from a Nothing result look the same to the caller.
        Return CType(results(0),Boolean)
    End Function

    ''' <summary>
    ''' UploadFile2 sends the whole byte array inside the request as base64 text, which makes it
    ''' about a third larger. For example, a 3,000,000-byte file becomes 4,000,000 characters of
    ''' body. Larger uploads therefore take longer and count more against Timeout.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadFile2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function UploadFile2(ByVal token As String, ByVal fileName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal data() As Byte) As Boolean
        ' fileName travels before data. Nothing on this side checks the array's length or content
        ' before sending.
        Dim results() As Object = Me.Invoke("UploadFile2", New Object() {token, fileName, data})
        Return CType(results(0),Boolean)
    End Function

    ''' <summary>
    ''' GetFile2 takes folder and fileName as separate strings after the token. It returns the
    ''' content decoded from base64 into a single byte array, so the whole file is held in memory
    ''' once the call returns.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetFile2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetFile2(ByVal token As String, ByVal folder As String, ByVal fileName As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
        Dim results() As Object = Me.Invoke("GetFile2", New Object() {token, folder, fileName})
        ' An absent result gives Nothing rather than an empty array, so check for Nothing before
        ' reading Length.
        Return CType(results(0),Byte())
    End Function

    ''' <summary>
    ''' loadClient4 takes clientRef and then userRef after the token. Both are strings, so swapping
    ''' them still compiles, but each value is then sent under the other's element name.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/loadClient4", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function loadClient4(ByVal token As String, ByVal clientRef As String, ByVal userRef As String) As FillResult3
        Dim results() As Object = Me.Invoke("loadClient4", New Object() {token, clientRef, userRef})
        ' Unknown elements in the response are ignored during deserialization. If element names
        ' disagree with FillResult3, the affected fields stay at their defaults instead of raising
        ' an error.
        Return CType(results(0),FillResult3)
    End Function

    ''' <summary>
    ''' saveClient2 sends a typed ClientDataSet as a diffgram, which carries each row's state along
    ''' with its original and current values. Rows that have already had AcceptChanges called on
    ''' them go as unchanged. Call this before accepting changes locally.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/saveClient2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function saveClient2(ByVal token As String, ByVal clientRef As String, ByVal changes As ClientDataSet) As SaveResult
        ' clientRef sits between token and changes, both in the signature and in this array.
        Dim results() As Object = Me.Invoke("saveClient2", New Object() {token, clientRef, changes})
        Return CType(results(0),SaveResult)
    End Function

    ''' <summary>
    ''' GetAdminSummaryDataset returns the typed AdminSummaryDataSet for the branch string given. If
    ''' the deserializer produces anything else, the cast below throws InvalidCastException rather
    ''' than returning a partial result.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAdminSummaryDataset", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetAdminSummaryDataset(ByVal token As String, ByVal branch As String) As AdminSummaryDataSet
        Dim results() As Object = Me.Invoke("GetAdminSummaryDataset", New Object() {token, branch})
        Return CType(results(0),AdminSummaryDataSet)
    End Function

    ''' <summary>
    ''' loadCommission2 takes only the token and returns CommissionsData. saveCommission2 below
    ''' takes a plain DataSet rather than CommissionsData, so commission changes go back as an
    ''' untyped DataSet carrying its own schema.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/loadCommission2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function loadCommission2(ByVal token As String) As CommissionsData
        Dim results() As Object = Me.Invoke("loadCommission2", New Object() {token})
        Return CType(results(0),CommissionsData)
    End Function

    ''' <summary>
    ''' The row states in the changes DataSet decide what the service sees as added, modified or
    ''' deleted. An empty set of changes still makes the round trip.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/saveCommission2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function saveCommission2(ByVal token As String, ByVal changes As System.Data.DataSet) As Boolean
        Dim results() As Object = Me.Invoke("saveCommission2", New Object() {token, changes})
        Return CType(results(0),Boolean)
    End Function

    ''' <summary>
    ''' GetReceiptsReconciled3 passes month and then year as Integer elements, with branch last as a
    ''' string. Because both numbers are Integer, swapping them compiles without warning. Nothing
    ''' here checks that month lies between 1 and 12.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetReceiptsReconciled3", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetReceiptsReconciled3(ByVal token As String, ByVal month As Integer, ByVal year As Integer, ByVal branch As String) As System.Data.DataSet
        Dim results() As Object = Me.Invoke("GetReceiptsReconciled3", New Object() {token, month, year, branch})
        Return CType(results(0),System.Data.DataSet)
    End Function

    ''' <summary>
    ''' ComplianceLoadBranch returns ComplianceData for a single branch string. Its result is typed,
    ''' while ComplianceSaveBranch below takes a plain DataSet.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ComplianceLoadBranch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ComplianceLoadBranch(ByVal token As String, ByVal branch As String) As ComplianceData
        Dim results() As Object = Me.Invoke("ComplianceLoadBranch", New Object() {token, branch})
        Return CType(results(0),ComplianceData)
    End Function

    ''' <summary>
    ''' The result is a SaveResult, the same type returned by saveClient2, ContactSave and the grid
    ''' configuration calls. One handler can therefore serve all of these outcomes.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ComplianceSaveBranch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ComplianceSaveBranch(ByVal token As String, ByVal branch As String, ByVal changes As System.Data.DataSet) As SaveResult
        Dim results() As Object = Me.Invoke("ComplianceSaveBranch", New Object() {token, branch, changes})
        Return CType(results(0),SaveResult)
    End Function

    ''' <summary>
    ''' ContactLoad takes one contactRef string after the token. It returns ContactData, newly
    ''' deserialized on each call.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ContactLoad", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ContactLoad(ByVal token As String, ByVal contactRef As String) As ContactData
        Dim results() As Object = Me.Invoke("ContactLoad", New Object() {token, contactRef})
        Return CType(results(0),ContactData)
    End Function

    ''' <summary>
    ''' ContactSave pairs the same contactRef with the changed rows as an untyped DataSet. What
    ''' changed is carried by the diffgram's row states, not by the DataSet's type.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ContactSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ContactSave(ByVal token As String, ByVal contactRef As String, ByVal changes As System.Data.DataSet) As SaveResult
        Dim results() As Object = Me.Invoke("ContactSave", New Object() {token, contactRef, changes})
        Return CType(results(0),SaveResult)
    End Function

    ''' <summary>
    ''' LoadGridConfig returns GridConfigData for a userRef. SaveGridConfig takes the same type, so
    ''' a loaded set can be edited and passed back without conversion.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LoadGridConfig", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function LoadGridConfig(ByVal token As String, ByVal userRef As String) As GridConfigData
        Dim results() As Object = Me.Invoke("LoadGridConfig", New Object() {token, userRef})
        Return CType(results(0),GridConfigData)
    End Function

    ''' <summary>
    ''' SaveGridConfig sends userRef before the changes. The GridConfigData object is serialized as
    ''' it stands at the moment of the call.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveGridConfig", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SaveGridConfig(ByVal token As String, ByVal userRef As String, ByVal changes As GridConfigData) As SaveResult
        Dim results() As Object = Me.Invoke("SaveGridConfig", New Object() {token, userRef, changes})
        Return CType(results(0),SaveResult)
    End Function

    ''' <summary>
    ''' SaveGridConfigForAllUsers carries the configuration as a single XML string rather than a
    ''' DataSet, with resultID as an xsd:int. Because the string is element text, its markup is
    ''' escaped in the request: "&lt;a/&gt;" is sent as "&amp;lt;a/&amp;gt;" and arrives as the same
    ''' string.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveGridConfigForAllUsers", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SaveGridConfigForAllUsers(ByVal token As String, ByVal userRef As String, ByVal resultID As Integer, ByVal configXml As String) As SaveResult
        Dim results() As Object = Me.Invoke("SaveGridConfigForAllUsers", New Object() {token, userRef, resultID, configXml})
        Return CType(results(0),SaveResult)
    End Function

    ''' <summary>
    ''' AddUserGridConfigRows and DeleteUserGridConfigRows take the same two arguments and return
    ''' SaveResult. Only the method name tells the service which one to run.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AddUserGridConfigRows", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AddUserGridConfigRows(ByVal token As String, ByVal userRef As String) As SaveResult
        Dim results() As Object = Me.Invoke("AddUserGridConfigRows", New Object() {token, userRef})
        Return CType(results(0),SaveResult)
    End Function

    ''' <summary>
    ''' Because the signatures are identical, calling the wrong one still compiles. The name string
    ''' given to Invoke must stay equal to this function's name.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeleteUserGridConfigRows", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DeleteUserGridConfigRows(ByVal token As String, ByVal userRef As String) As SaveResult
        Dim results() As Object = Me.Invoke("DeleteUserGridConfigRows", New Object() {token, userRef})
        Return CType(results(0),SaveResult)
    End Function

    ''' <summary>
    ''' IsExcelInstalled takes only the token and answers with a SaveResult rather than a Boolean.
    ''' Callers read the answer from that object's fields.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IsExcelInstalled", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function IsExcelInstalled(ByVal token As String) As SaveResult
        Dim results() As Object = Me.Invoke("IsExcelInstalled", New Object() {token})
        Return CType(results(0),SaveResult)
    End Function
End Class

''' <summary>
''' These classes hold the outcome of one asynchronous call each. The base class keeps the error,
''' the cancelled flag and the caller's state object, and each class adds a Result property typed
''' for one service method.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class loadUser3CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' The results array as handed over by the SOAP layer. Element 0 is the return value.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' The constructor is Friend, so only code in this assembly can create one. The array is kept
    ''' by reference exactly as passed.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As UserData
        Get
            ' RaiseExceptionIfNecessary throws InvalidOperationException when the call was
            ' cancelled, and a TargetInvocationException wrapping the error when it failed.
            ' Because of this check, Result is never read from an array that a failed call may
            ' have left as Nothing.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),UserData)
        End Get
    End Property
End Class

''' <summary>
''' Follows the same pattern with a Boolean result, matching saveUser3CompletedEventArgs below.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class saveUser2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' Nothing converts to False here, just as in the synchronous Boolean methods.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' Reading Result in an event handler raises a failure there, not in the code that started the
''' call.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class saveUser3CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' The value is cast only when Result is read, so a type mismatch surfaces at that moment rather
''' than when the event is raised.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class loadCommission2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As CommissionsData
        Get
            Me.RaiseExceptionIfNecessary
            ' For a class type, Nothing passes through the cast unchanged, so a handler may still
            ' see a Nothing CommissionsData after a call that did not fail.
            Return CType(Me.results(0),CommissionsData)
        End Get
    End Property
End Class

''' <summary>
''' Checking Error and Cancelled from the base class before reading Result avoids the exception.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class saveCommission2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' Typed for FillResult3, the result of loadClient4.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class loadClient4CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As FillResult3
        Get
            Me.RaiseExceptionIfNecessary
            ' CType to a class works as a reference cast here: an object of another type throws
            ' InvalidCastException, and Nothing stays Nothing.
            Return CType(Me.results(0),FillResult3)
        End Get
    End Property
End Class

''' <summary>
''' UserState is whatever object the caller supplied when the call started, handed back untouched.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class saveClient2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As SaveResult
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),SaveResult)
        End Get
    End Property
End Class

''' <summary>
''' Same pattern, typed for FillResult2.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class loadClient3CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As FillResult2
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),FillResult2)
        End Get
    End Property
End Class

''' <summary>
''' Same pattern, typed for FillResult.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class loadClient2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As FillResult
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),FillResult)
        End Get
    End Property
End Class

''' <summary>
''' Boolean outcome of ExecSQL2. A Nothing element reads as False.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ExecSQL2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' The handler gets whatever type the deserializer produced, as with ExecSQL2Scalar itself, so
''' convert before use.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ExecSQL2ScalarCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Object
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Object)
        End Get
    End Property
End Class

''' <summary>
''' Typed for AdminSummaryDataSet. A wrong type throws on read.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetAdminSummaryDatasetCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As AdminSummaryDataSet
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),AdminSummaryDataSet)
        End Get
    End Property
End Class

''' <summary>
''' Untyped DataSet. Its shape depends on the schema in the response.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getDataSetWS2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),System.Data.DataSet)
        End Get
    End Property
End Class

''' <summary>
''' Typed for GridConfigData, the same type SaveGridConfig accepts.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class LoadGridConfigCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As GridConfigData
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),GridConfigData)
        End Get
    End Property
End Class

''' <summary>
''' SaveResult outcome of AddUserGridConfigRows.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class AddUserGridConfigRowsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As SaveResult
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),SaveResult)
        End Get
    End Property
End Class

''' <summary>
''' SaveResult outcome of DeleteUserGridConfigRows, identical in shape to the class above.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DeleteUserGridConfigRowsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As SaveResult
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),SaveResult)
        End Get
    End Property
End Class

''' <summary>
''' SaveResult outcome of SaveGridConfig.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class SaveGridConfigCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As SaveResult
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),SaveResult)
        End Get
    End Property
End Class

''' <summary>
''' SaveResult outcome of SaveGridConfigForAllUsers.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class SaveGridConfigForAllUsersCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As SaveResult
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),SaveResult)
        End Get
    End Property
End Class

''' <summary>
''' Typed for ComplianceData.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ComplianceLoadBranchCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As ComplianceData
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),ComplianceData)
        End Get
    End Property
End Class

''' <summary>
''' SaveResult outcome of a branch compliance save.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ComplianceSaveBranchCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As SaveResult
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),SaveResult)
        End Get
    End Property
End Class

''' <summary>
''' SaveResult answer of IsExcelInstalled.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class IsExcelInstalledCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As SaveResult
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),SaveResult)
        End Get
    End Property
End Class

''' <summary>
''' Typed for ContactData.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ContactLoadCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As ContactData
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),ContactData)
        End Get
    End Property
End Class

''' <summary>
''' SaveResult outcome of ContactSave.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ContactSaveCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As SaveResult
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),SaveResult)
        End Get
    End Property
End Class

''' <summary>
''' Typed for Date. Since Date is a value type, Nothing cannot come back.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetServerTimeCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Date
        Get
            Me.RaiseExceptionIfNecessary
            ' CType of Nothing to Date gives Date.MinValue rather than Nothing, so a missing value
            ' has to be recognised by comparing with Date.MinValue.
            Return CType(Me.results(0),Date)
        End Get
    End Property
End Class

''' <summary>
''' Boolean outcome of an upload.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class UploadFile2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' Typed for a byte array.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetFile2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Byte()
        Get
            Me.RaiseExceptionIfNecessary
            ' The stored array is returned by reference, so a handler that modifies it also
            ' changes what any later read of Result returns.
            Return CType(Me.results(0),Byte())
        End Get
    End Property
End Class

''' <summary>
''' Untyped DataSet result, in the same form as the class that follows.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetReceiptsReconciled2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),System.Data.DataSet)
        End Get
    End Property
End Class

''' <summary>
''' Untyped DataSet result for GetReceiptsReconciled3.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetReceiptsReconciled3CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),System.Data.DataSet)
        End Get
    End Property
End Class

''' <summary>
''' String result. It is Nothing when the response carried no value.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class SendStringDataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' String result, read only after the error and cancel check.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetTokenCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' String result of GetToken2. A Nothing value means no token arrived, so test it before passing it
''' to other calls.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetToken2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class
