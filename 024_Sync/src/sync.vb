Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="syncSoap", [Namespace]:="http://tempuri.org/")>  _
Public Class sync
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    '''<remarks/>
    Public Sub New()
        ' The base constructor prepares the SOAP client with no endpoint, so the URL set next is
        ' what every call on a fresh instance is sent to.
        MyBase.New
        ' This is only a default endpoint; callers can assign Url on an instance before the first
        ' call to point it at another server, and the SOAP actions declared on each method stay
        ' the same.
        Me.Url = "http://localhost/crmServer/sync.asmx"
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uploadRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function uploadRow(ByVal rows As System.Data.DataSet, ByVal tablename As String) As Boolean
        ' Invoke finds this method's SOAP metadata by the name "uploadRow" and maps the array onto
        ' its declared parameters by position, so the array order must stay rows, tablename; the
        ' DataSet travels as its XML form inside the wrapped literal body.
        Dim results() As Object = Me.Invoke("uploadRow", New Object() {rows, tablename})
        ' Invoke returns the response parts with the return value at index 0; with Option Strict
        ' Off, a missing value converts to False rather than failing.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Function BeginuploadRow(ByVal rows As System.Data.DataSet, ByVal tablename As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The Begin call starts the same request without waiting and hands back an IAsyncResult;
        ' the callback, if given, runs when the response arrives.
        Return Me.BeginInvoke("uploadRow", New Object() {rows, tablename}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EnduploadRow(ByVal asyncResult As System.IAsyncResult) As Boolean
        ' EndInvoke needs the IAsyncResult from BeginuploadRow on this same client; it blocks
        ' until the reply is in and rethrows any SOAP fault or transport error.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Unpacked exactly as in the synchronous uploadRow, so both paths give the same result for
        ' the same reply.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getAllrows", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function getAllrows(ByVal tablename As String) As System.Data.DataSet
        ' The table name is the only argument, sent as a single wrapped element.
        Dim results() As Object = Me.Invoke("getAllrows", New Object() {tablename})
        ' The reply is deserialized into a new DataSet; an empty result element leaves Nothing
        ' here, so callers should check before reading tables.
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    Public Function BegingetAllrows(ByVal tablename As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Shares its operation name and argument layout with getAllrows, so a change to one must
        ' be mirrored in the other.
        Return Me.BeginInvoke("getAllrows", New Object() {tablename}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndgetAllrows(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
        ' Blocks until the reply for the matching BegingetAllrows arrives.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getAllrows2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function getAllrows2(ByVal token As String, ByVal tablename As String, ByVal UserRef As String) As System.Data.DataSet
        ' Argument order token, tablename, UserRef must match the parameter order of this method,
        ' because the array is matched by position.
        Dim results() As Object = Me.Invoke("getAllrows2", New Object() {token, tablename, UserRef})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    Public Function BegingetAllrows2(ByVal token As String, ByVal tablename As String, ByVal UserRef As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same three arguments in the same order as the synchronous getAllrows2.
        Return Me.BeginInvoke("getAllrows2", New Object() {token, tablename, UserRef}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndgetAllrows2(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
        ' The result is read from the first response part, as in getAllrows2.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DBversion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DBversion() As Long
        ' New Object(-1) {} is a zero-length array, the form Invoke expects for an operation
        ' without parameters.
        Dim results() As Object = Me.Invoke("DBversion", New Object(-1) {})
        ' The reply is converted to a 64-bit Long; a missing value becomes 0 under Option Strict
        ' Off.
        Return CType(results(0),Long)
    End Function
    
    '''<remarks/>
    Public Function BeginDBversion(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Also passes an empty argument array, matching DBversion.
        Return Me.BeginInvoke("DBversion", New Object(-1) {}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndDBversion(ByVal asyncResult As System.IAsyncResult) As Long
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Conversion matches DBversion so both paths agree.
        Return CType(results(0),Long)
    End Function
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetServerDate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetServerDate() As Date
        ' No arguments are sent; the date comes from the server, not the local clock.
        Dim results() As Object = Me.Invoke("GetServerDate", New Object(-1) {})
        ' The xs:dateTime in the reply is converted to a Date.
        Return CType(results(0),Date)
    End Function
    
    '''<remarks/>
    Public Function BeginGetServerDate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same empty argument array as GetServerDate.
        Return Me.BeginInvoke("GetServerDate", New Object(-1) {}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetServerDate(ByVal asyncResult As System.IAsyncResult) As Date
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Result handling mirrors the synchronous GetServerDate.
        Return CType(results(0),Date)
    End Function
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/checkRows", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function checkRows(ByVal CheckDataSet As System.Data.DataSet, ByVal tablename As String, ByVal UserRef As String, ByVal LastSyncDate As Date) As System.Data.DataSet
        ' Four arguments in fixed order: the DataSet to compare, the table name, the user
        ' reference and LastSyncDate, which is serialized as an xs:dateTime.
        Dim results() As Object = Me.Invoke("checkRows", New Object() {CheckDataSet, tablename, UserRef, LastSyncDate})
        ' The returned DataSet is a separate object produced from the reply XML; changes to
        ' CheckDataSet after the call do not affect it.
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    Public Function BegincheckRows(ByVal CheckDataSet As System.Data.DataSet, ByVal tablename As String, ByVal UserRef As String, ByVal LastSyncDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Carries the same four arguments in the same order as checkRows.
        Return Me.BeginInvoke("checkRows", New Object() {CheckDataSet, tablename, UserRef, LastSyncDate}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndcheckRows(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Conversion as in checkRows; Nothing if the reply carries no DataSet.
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function UploadFile(ByVal ClientRef As String, ByVal filename As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Content() As Byte) As Boolean
        ' Content is sent as a base64Binary element per the parameter attribute, so the whole byte
        ' array is encoded into the request body in memory.
        Dim results() As Object = Me.Invoke("UploadFile", New Object() {ClientRef, filename, Content})
        ' The server's Boolean is the only success signal besides an exception from Invoke.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Function BeginUploadFile(ByVal ClientRef As String, ByVal filename As String, ByVal Content() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same argument order as UploadFile: ClientRef, filename, Content.
        Return Me.BeginInvoke("UploadFile", New Object() {ClientRef, filename, Content}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndUploadFile(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Unpacked the same way as in UploadFile.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetFile(ByVal ClientRef As String, ByVal filename As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
        ' ClientRef and filename go first and second, matching the synchronous signature.
        Dim results() As Object = Me.Invoke("GetFile", New Object() {ClientRef, filename})
        ' The base64Binary reply is decoded back into a byte array before this cast, so the whole
        ' file is held in memory.
        Return CType(results(0),Byte())
    End Function
    
    '''<remarks/>
    Public Function BeginGetFile(ByVal ClientRef As String, ByVal filename As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same two arguments as GetFile; the decoded bytes are only available from EndGetFile.
        Return Me.BeginInvoke("GetFile", New Object() {ClientRef, filename}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetFile(ByVal asyncResult As System.IAsyncResult) As Byte()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Returns the decoded file bytes from the first response part, as GetFile does.
        Return CType(results(0),Byte())
    End Function
End Class
