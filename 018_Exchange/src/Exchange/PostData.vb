' Opens the quote exchange in a browser window and waits until the user finishes with it. Execute
' picks the product, checks it, builds the extranet linking message and wraps it in an HTML form.
' It opens Internet Explorer, injects the form and submits it, records the message with
' QuotePersist2, then shows a modal wait dialog. Browser events end that dialog: closing the
' browser gives OK, and a 403.6 page stores an ExchangeException and gives Abort. Execute rethrows
' any stored error after the dialog closes, and every failure leaves Execute as a
' PostDataException.
Imports SHDocVw
Imports GalnoRix.Intergration
Imports System
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports mshtml

Namespace Exchange
Public Class PostData

    ''' <summary>
    ''' Declared WithEvents so the NavigateComplete, DocumentComplete and Closed handlers below
    ''' fire. A new instance is made for each launch, and CloseIE clears it.
    ''' </summary>
    Private WithEvents InternetExplorer As InternetExplorerClass
    ''' <summary>
    ''' The browser event handlers set this form's DialogResult, which ends the ShowDialog call in
    ''' Execute.
    ''' </summary>
    Private WithEvents FormWait As WaitForExchange
    ''' <summary>
    ''' Set by CheckWebResponseIsOk, cleared at the start of each launch and read by Execute once
    ''' the wait dialog ends.
    ''' </summary>
    Private _ResponseError As ExchangeException
    Public Property DebugForm() As DiagnosticsForm
        Get
            Return _DebugForm
        End Get
        Set(ByVal value As DiagnosticsForm)
            _DebugForm = value
        End Set
    End Property
    Private _DebugForm As DiagnosticsForm


    ''' <summary>
    ''' Shared, so all instances see one selected product. Each constructor call resets it to
    ''' unknown, and Execute overwrites it.
    ''' </summary>
    Private Shared _SelectedProduct As SelectedProduct

    Private Function IsDebug() As Boolean
        Return Not _DebugForm Is Nothing
    End Function

    Public Sub New()
        _SelectedProduct.Category = ProductCategory.UnKnown
        _SelectedProduct.Type = ProductType.UNKnown
    End Sub

    Public Shared ReadOnly Property SelectedProduct() As SelectedProduct
        Get
            Return _SelectedProduct
        End Get
    End Property

    ''' <summary>
    ''' Returns True only when the wait dialog ends with OK. Returns False when no product can be
    ''' selected, for free navigation, or when the user cancels. The ws argument is only passed on
    ''' to SendDataToQuotePersist2.
    ''' </summary>
    Public Function Execute(ByVal clientinfo As ClientInformation, ByRef ws As quotepersist2.QuotePersist2) As Boolean
        Try
            If clientinfo.mode = Mode.Quotation Then
                Dim ClientProduct As New Product(clientinfo)
                If Not ClientProduct.GetSelectedProduct(_SelectedProduct) Then
                    AddTraceLog("04 Unable to Select product Exit")
                    Return False
                End If
                AddTraceLog("04 Product selected ok " & "[" & _SelectedProduct.Category.ToString & " " & _SelectedProduct.Type.ToString & "]")
            Else
                ' In any mode other than quotation, the product comes from the application's
                ' service id, not from the client's product data.
                _SelectedProduct = Messages.GetSelectedProductTypeFromServiceIDReQuote(clientinfo.ApplicationData.TheirServiceId)
                AddTraceLog("04 Product for review " & clientinfo.ApplicationData.TheirServiceId)
            End If

            ' Must follow product selection, because validation reads the shared SelectedProduct.
            ValidateSelectedProduct()

            Dim ExtranetMessage As String = New Messages().CreateExtranetLinkingMessage()
            AddTraceLog("05 Extranet Linking Message created Ok")

            If IsDebug() Then _DebugForm.SetExtranetMessage(ExtranetMessage)

            Dim HTMLDoc As String = CreateHTMLDoc(ExtranetMessage, clientinfo.TestMode)
            AddTraceLog("06 Html Document created Ok")

            LaunchQuoteInBrowser(HTMLDoc)
            AddTraceLog("07 Web browser launched Ok")

            If IsDebug() Then _DebugForm.SetHtmlPostingPage(HTMLDoc)

            ' Free navigation returns before the wait dialog and the QuotePersist2 call, and the
            ' browser window is left open.
            Select Case SelectedProduct.Category
                Case ProductCategory.Free_Navigation
                    AddTraceLog("08 Free navigation nothing else to do End")
                    Return False
                Case Else
                    SendDataToQuotePersist2(ExtranetMessage, clientinfo.UserName, clientinfo.SiteRef, clientinfo.TestMode, ws)
                    AddTraceLog("08 Extranet Linking Message sent to QuotePersist2")
            End Select

            FormWait = New WaitForExchange
            Dim Result As Windows.Forms.DialogResult = Windows.Forms.DialogResult.Abort
            ' If an error was already recorded while the page loaded, the dialog is skipped and
            ' Result stays Abort.
            If _ResponseError Is Nothing Then Result = FormWait.ShowDialog()
            ' A recorded error takes priority over the dialog result. The browser is closed before
            ' the throw, and the Catch below wraps the error.
            If Not _ResponseError Is Nothing Then
                CloseIE()
                Throw _ResponseError
            End If
            ' Only the Closed handler sets OK. A user cancel closes the browser here.
            If Result = Windows.Forms.DialogResult.OK Then
                AddTraceLog("09 User Closed Browser")
                Return True
            Else
                AddTraceLog("09 User Cancelled Integration Exit")
                CloseIE()
                Return False
            End If

        Catch ex As Exception
            Throw New PostDataException(ex.Message)
        End Try

    End Function


    Private Sub LaunchQuoteInBrowser(ByVal HtmlPage As String)
        Try
            _ResponseError = Nothing
            InternetExplorer = New InternetExplorerClass
            With InternetExplorer
                ' Loading a blank page first gives the browser a document to write the form into.
                .Navigate2("about:blank")
                .AddressBar = False
                .ToolBar = False
                .Top = 0
                .Left = 0
                .Height = My.Computer.Screen.WorkingArea.Height
                .Width = My.Computer.Screen.WorkingArea.Width
                .Visible = True

                ' Pumps window messages until the blank page is fully loaded, so Document and body
                ' are ready before they are used.
                Do While .Busy OrElse Not .ReadyState.Equals(tagREADYSTATE.READYSTATE_COMPLETE)
                    Windows.Forms.Application.DoEvents()
                Loop

                Dim Webdoc As HTMLDocument = New HTMLDocument
                Webdoc = .Document

                Webdoc.body.innerHTML = HtmlPage
                ' The HTML template must contain an element named "Auto". The first match is
                ' treated as the form, and submitting it posts the message.
                Dim Form As HTMLFormElement = Webdoc.getElementsByName("Auto").item(0)
                Form.submit()

            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Checks the page only once the browser reports it is fully loaded.
    ''' </summary>
    Private Sub InternetExplorer_NavigateComplete(ByVal URL As String) Handles InternetExplorer.NavigateComplete
        If InternetExplorer.ReadyState.Equals(tagREADYSTATE.READYSTATE_COMPLETE) Then
            CheckWebResponseIsOk()
        End If

    End Sub

    Private Sub InternetExplorer_DocumentComplete(ByVal pDisp As Object, ByRef URL As Object) Handles InternetExplorer.DocumentComplete
        CheckWebResponseIsOk()
    End Sub

    ''' <summary>
    ''' Closing the browser counts as the user finishing, so the wait dialog ends with OK.
    ''' </summary>
    Private Sub InternetExplorer_Closed() Handles InternetExplorer.Closed
        CloseIE()
        If (Not FormWait Is Nothing) Then FormWait.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' The null check makes repeat calls harmless, since Execute and the Closed handler may both
    ''' call it.
    ''' </summary>
    Private Sub CloseIE()
        If (Not InternetExplorer Is Nothing) Then
            InternetExplorer.Quit()
            InternetExplorer = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Test mode posts to the preview URL from settings, otherwise to the live URL.
    ''' </summary>
    Private Shared Function ExchangeUrl(ByVal TestMode As Boolean) As String
        If TestMode Then
            Return My.Settings.ExchangePreviewUrl
        Else
            Return My.Settings.ExchangeUrl
        End If
    End Function

    Private Shared Function CreateHTMLDoc(ByVal xmlmessage As String, ByVal TestMode As Boolean) As String
        Dim HTMLDoc As String = My.Resources.ExtranetPostMessage
        ' Every occurrence of each placeholder is replaced. The message is escaped for the
        ' single-quoted value attribute, so the browser posts it exactly as given.
        HTMLDoc = HTMLDoc.Replace("{URL}", ExchangeUrl(TestMode))
        HTMLDoc = HTMLDoc.Replace("{XML}", System.Security.SecurityElement.Escape(xmlmessage))
        Return HTMLDoc
    End Function

    Private Sub SendDataToQuotePersist2(ByVal xml As String, ByVal Username As String, ByVal SiteRef As String, ByVal TestMode As Boolean, ByRef ws As Quotepersist2.QuotePersist2)
        ' The message is recorded under Integration.Id together with the user, test flag and site
        ' reference.
        ws.DataSentToExchange(Integration.Id, xml, Username, TestMode, SiteRef)
    End Sub

    ''' <summary>
    ''' Detects a rejection by looking for the 403.6 text in the page body. The whole body text
    ''' becomes the error message, and Abort ends any open wait dialog.
    ''' </summary>
    Private Sub CheckWebResponseIsOk()
        Dim HtmlDoc As HTMLDocument = TryCast(InternetExplorer.Document, HTMLDocument)

        If Not HtmlDoc Is Nothing AndAlso Not HtmlDoc.body Is Nothing Then
            Dim BodyText As String = HtmlDoc.body.innerText
            If Not BodyText Is Nothing AndAlso BodyText.Contains("HTTP 403.6 - Forbidden:") Then
                _ResponseError = New ExchangeException(BodyText)
                If (Not FormWait Is Nothing) Then FormWait.DialogResult = Windows.Forms.DialogResult.Abort
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only Family Income Benefit products are checked. A failure throws a plain Exception carrying
    ''' ErrorMessage, which the Catch in Execute wraps again. Otherwise the result is True.
    ''' </summary>
    Private Shared Function ValidateSelectedProduct() As Boolean
        If SelectedProduct.Category = ProductCategory.Family_Income_Benefit Then
            Dim ErrorMessage As String = String.Empty
            Dim Validator As New Validator(ErrorMessage)
            If Not Validator.IsValid Then
                Throw New Exception(ErrorMessage)
            End If
        End If
        Return True
    End Function

End Class

''' <summary>
''' A serializable exception with the four usual constructors, so it can cross serialization
''' boundaries.
''' </summary>
<Serializable()> _
Public Class PostDataException

    Inherits Exception

    Public Const ClientinfoIsNothingMessage As String = "The client data object is nothing. This is required when selecting the Exchange product."
    ''' <summary>
    ''' A String.Format template: {0} takes the category and {1} the product type.
    ''' </summary>
    Public Const CategoryNotValidWithProducttypeMessage As String = "The Category Supplied({0}) is not valid in the Exchange with this Product Type({1})."
    Public Const NonValidProducttypeMessage As String = "The Exchange integration is not set up for the product type."

    Public Sub New(ByVal Message As String)
        MyBase.New(Message)
    End Sub

    Public Sub New()
    End Sub

    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub

    Public Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

End Class
End Namespace
