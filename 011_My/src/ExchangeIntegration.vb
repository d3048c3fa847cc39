' Runs one insurance quote round trip: Start builds an XML request from client details by filling
' placeholders in an embedded template, posts it through an automated browser window to the
' exchange site, and notifies the quote web service under a per-instance GUID. It then blocks on a
' wait form until that form closes. Unless the dialog returned Abort, it downloads the finished
' quotes with their zipped PDF documents and maps them into the integration's returned data. The
' browser, wait form, test mode flag and GUID are instance state shared across these steps, and
' TestMode must be set before the message and form are built because both read it. Errors are kept
' in mLastError, and Start's exceptions are reported to a separate logging web service.
Imports GalnoRix.Intergration
Imports System.Runtime.InteropServices
Imports System.IO
Imports SHDocVw
Imports System.Text
Imports errorws
Imports mshtml

<IntegratorStartupAttribute()> Public Class ExchangeIntegration
    Implements Iintegration

    Private ws As thekeywebService.QuotePersist
    ''' <summary>
    ''' One GUID per instance: it identifies the request sent to the web service, is written into
    ''' the message as the initiator, and through id is the key used to fetch the results.
    ''' </summary>
    Private initiator_orchestration_id As Guid = Guid.NewGuid()
    Private mLastError As String
    ''' <summary>
    ''' WithEvents lets InternetExplorer_Closed react when the user shuts the browser window.
    ''' </summary>
    Private WithEvents InternetExplorer As InternetExplorerClass
    Private WithEvents frm As FrmWaitFormExchange
    Private mTestMode As Boolean
    ''' <summary>
    ''' Quits and drops the browser, then calls CloseForm on the wait form that Start is blocked on.
    ''' </summary>
    Private Sub InternetExplorer_Closed() Handles InternetExplorer.Closed
        If Not InternetExplorer Is Nothing Then InternetExplorer.Quit() : InternetExplorer = Nothing
        If Not frm Is Nothing Then frm.CloseForm()
    End Sub


    ''' <summary>
    ''' Set only by ClientGetInsuranceQuoteInfo; Start clears it before waiting and treats Nothing
    ''' afterwards as failure.
    ''' </summary>
    Private mQuoteInformation As GalnoRix.Intergration.IntergrationReturnedData 'this is what you compleated quote.
    Private ReadOnly Property LastError() As String Implements GalnoRix.Intergration.Iintegration.LastError
        Get
            Return mLastError
        End Get
    End Property

    Private ReadOnly Property QuoteInformation() As GalnoRix.Intergration.IntergrationReturnedData Implements GalnoRix.Intergration.Iintegration.QuoteInformation
        Get
            Return mQuoteInformation
        End Get
    End Property
    Private mErrorWS As errorws.MI

    ''' <summary>
    ''' The browser and wait form are created only here and cleanUP releases them, so each instance
    ''' can carry out one full Start.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InternetExplorer = New InternetExplorerClass
        frm = New FrmWaitFormExchange
    End Sub

    Public Function Start(ByVal Clientinfo As GalnoRix.Intergration.ClientInformation) As Boolean Implements GalnoRix.Intergration.Iintegration.Start

        Dim xml As String

        Try


            '** Create xml
            '** Launch browser showing "building quotes" and polling app whether we need update ui with status
            '** Call webservice
            '** Technically the browser now takes care of everything
            '** Log back any errors in calling the webservice

            ws = New thekeywebService.QuotePersist
            setWebService(ws)
            ' Assigned after setWebService, so the proxy from mProxy.GetMyProxy replaces any proxy
            ' configured from the settings store.
            ws.Proxy = mProxy.GetMyProxy
            ' A failed probe stops here; the message set inside isWebServiceRunning is replaced by
            ' this generic one.
            If Not isWebServiceRunning() Then
                mLastError = "web service not running please try again later"
                Return False
            End If
            ' Must be set before the message and HTML are built, because both the response
            ' location placeholder and ExchangeUrl read TestMode.
            mTestMode = Clientinfo.TestMode

            xml = CreateExtranetLinkingMessage(initiator_orchestration_id, Clientinfo)

            ' The form is submitted in the browser before ClientSentRequestToExchange is called
            ' with the same XML and GUID.
            If Not LaunchQuoteInBrowser(CreateHTMLtoDisplay(xml)) Then
                mLastError = "Error displaying web quote"
                Return False
            End If
            'generates the xml sends it to the web service
            ws.ClientSentRequestToExchange(initiator_orchestration_id.ToString, xml, Environment.UserName, TestMode, Clientinfo.SiteRef)


            mQuoteInformation = Nothing

            ' ShowDialog blocks until the wait form closes; an Abort result ends without fetching
            ' quotes.
            If frm.ShowDialog = DialogResult.Abort Then
                cleanUP()
                Return False
            End If

            ' The return value is not used; the call stores its result in mQuoteInformation, which
            ' is checked next.
            ClientGetInsuranceQuoteInfo()

            If QuoteInformation Is Nothing Then
                cleanUP()
                Return False
            End If

            cleanUP()
            Return True
        Catch ex As Exception
            ' Any exception ends here, including ones rethrown from quote parsing or unzipping;
            ' cleanUP is not called on this path.
            mLastError = ex.Message
            Try
                mErrorWS = New errorws.MI
                setWebService(mErrorWS)

                ' Failures while logging are swallowed by the empty inner Catch, so the original
                ' message stays in mLastError.
                mErrorWS.AddLog("YOUR_LOG_KEY", Now, 1, 0, "Exchange", "", "Exchange Web Service", ex.ToString)


            Catch ex2 As Exception
            End Try
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Quits the browser, closes the wait form and clears both fields; GC.Collect runs only if
    ''' something was released, so a second call does nothing.
    ''' </summary>
    Private Sub cleanUP()
        Dim cleaned As Boolean = False

        If Not InternetExplorer Is Nothing Then InternetExplorer.Quit() : InternetExplorer = Nothing : cleaned = True
        If Not frm Is Nothing Then frm.Close() : frm = Nothing : cleaned = True
        If cleaned Then GC.Collect()

    End Sub

    ''' <summary>
    ''' Fetches results keyed by id and builds the returned data: shared zip files become top-level
    ''' documents, and each quote becomes an InsuranceQuote with its own documents. Sets
    ''' mQuoteInformation only when every quote maps; exceptions propagate to Start.
    ''' </summary>
    Private Function ClientGetInsuranceQuoteInfo() As GalnoRix.Intergration.IntergrationReturnedData
        Try

            Dim i As Integer
            Dim retstring As String


            Dim retdata As New GalnoRix.Intergration.IntergrationReturnedData 'this is the object to be returne
            Dim quoteinfo As New thekeywebService.QuoteInfo

            quoteinfo = ws.ClientGetInsuranceQuoteInfo(id)


            Dim fs As FileStream
            Dim file As thekeywebService.ZipFile
            Dim unzippedEntry As System.Collections.DictionaryEntry
            Dim quoteUnzippedEntry As System.Collections.DictionaryEntry

            Dim insquote As GalnoRix.Intergration.InsuranceQuote
            Dim quote As thekeywebService.Quote
            Dim strvalue As String
            Dim fs2 As FileStream
            Dim quoteFile As thekeywebService.ZipFile

            ' Each zip is written to temp under its bare file name, overwriting a same-named file.
            ' Every PDF found after unpacking becomes a Document whose path is the hashtable value
            ' and whose label is the zip's description.
            For Each file In quoteinfo.Files
                'Create a file for us to write to 
                fs = New FileStream(TempFilePath(file.FileName), FileMode.Create)
                fs.Write(file.ZipFileBytes, 0, file.ZipFileBytes.Length())
                fs.Flush()
                fs.Close()
                For Each unzippedEntry In ListUnzippedFiles(TempFilePath(file.FileName))
                    retdata.Documents.Add(New GalnoRix.Intergration.Document(unzippedEntry.Value, file.Description, False, False))
                Next
            Next

            i = 1

            For Each quote In quoteinfo.Quotes
                retstring = String.Empty
                insquote = New GalnoRix.Intergration.InsuranceQuote
                With insquote
                    ' Each XPath starts with //, so it picks the first matching node anywhere in
                    ' the quote's ClientInfo; a missing node gives Nothing, and InnerText then
                    ' throws.
                    .ProductName = quote.ClientInfo.SelectSingleNode("//ProductName").InnerText
                    .Provider = quote.ClientInfo.SelectSingleNode("//@Originator").InnerText.Replace("&amp;", "And")
                    .ProductType = GalnoRix.Intergration.eIntegrationType.mortgage
                    strvalue = quote.ClientInfo.SelectSingleNode("//Premium").InnerText
                    ' IsNumeric already rejects an empty string; a non-numeric value leaves
                    ' Premium unchanged.
                    If IsNumeric(strvalue) And strvalue <> "" Then
                        .Premium = CType(strvalue, Decimal)
                    End If
                    .Notes = quote.ClientInfo.SelectSingleNode("//Notes").InnerText.Replace("~", " ") '-- ~ is used to split the file so must not exist in the notes
                    strvalue = quote.ClientInfo.SelectSingleNode("//InitialCommision").InnerText
                    If IsNumeric(strvalue) And strvalue <> "" Then
                        .InitialCommission = CType(strvalue, Decimal)
                    End If

                    strvalue = quote.ClientInfo.SelectSingleNode("//PremiumFrequency").InnerText
                    ' Only the first character is used, e.g. "2 - Annual" gives 2 and so annually;
                    ' a non-digit first character makes CInt throw, and digits above 4 leave the
                    ' frequency unset.
                    Select Case CInt(strvalue.Substring(0, 1))
                        Case 0
                            .PremiumFrequency = eInsuranceQuotePremiumFrequency.monthly
                        Case 1
                            .PremiumFrequency = eInsuranceQuotePremiumFrequency.quarterly
                        Case 2
                            .PremiumFrequency = eInsuranceQuotePremiumFrequency.annually
                        Case 3
                            .PremiumFrequency = eInsuranceQuotePremiumFrequency.five_years
                        Case 4
                            .PremiumFrequency = eInsuranceQuotePremiumFrequency.three_years
                    End Select

                    strvalue = quote.ClientInfo.SelectSingleNode("//eInsuranceCoverLevel").InnerText
                    ' Only "Mortgage Protection" maps to level; every other text, including
                    ' unknown ones, gives decreasingTerm.
                    Select Case strvalue
                        Case "Term Protection"
                            .LifeQuote.CoverLevel = eInsuranceCoverLevel.decreasingTerm
                        Case "Standalone Critical Illness"
                            .LifeQuote.CoverLevel = eInsuranceCoverLevel.decreasingTerm

                        Case "Mortgage Protection"
                            .LifeQuote.CoverLevel = eInsuranceCoverLevel.level
                        Case Else
                            .LifeQuote.CoverLevel = eInsuranceCoverLevel.decreasingTerm
                    End Select
                End With


                With insquote.LifeQuote
                    strvalue = quote.ClientInfo.SelectSingleNode("//IncludesCriticalIllness").InnerText
                    ' Values other than exactly "Yes" or "No" leave the flag as InsuranceQuote
                    ' initialised it.
                    If strvalue = "Yes" Then
                        .IncludesCriticalIllness = True
                    ElseIf strvalue = "No" Then
                        .IncludesCriticalIllness = False
                    End If

                    strvalue = quote.ClientInfo.SelectSingleNode("//IncludesLifeCover").InnerText
                    If strvalue = "Yes" Then
                        .IncludesLifeCover = True
                    ElseIf strvalue = "No" Then
                        .IncludesLifeCover = False
                    End If

                    strvalue = quote.ClientInfo.SelectSingleNode("//Waiver").InnerText
                    If strvalue = "Yes" Then
                        .Wavier = True
                    ElseIf strvalue = "No" Then
                        .Wavier = False
                    End If

                    strvalue = quote.ClientInfo.SelectSingleNode("//TermYears").InnerText
                    ' CInt throws on non-numeric text and rounds fractional values to a whole
                    ' number.
                    .TermsYears = CInt(strvalue)

                    strvalue = quote.ClientInfo.SelectSingleNode("//SumAssured").InnerText
                    .SumAssured = CInt(strvalue)

                End With

                ' Same write-and-unpack steps as the shared files, but the documents go onto this
                ' quote and the PDF names are gathered into retstring.
                For Each quoteFile In quote.Files
                    fs2 = New FileStream(TempFilePath(quoteFile.FileName), FileMode.Create)
                    fs2.Write(quoteFile.ZipFileBytes, 0, quoteFile.ZipFileBytes.Length())
                    fs2.Flush()
                    fs2.Close()
                    For Each quoteUnzippedEntry In ListUnzippedFiles(TempFilePath(quoteFile.FileName))
                        insquote.Documents.Add(New GalnoRix.Intergration.Document(quoteUnzippedEntry.Value, quoteFile.Description, False, False))
                        retstring &= quoteUnzippedEntry.Key.ToString & " "
                    Next
                Next

                ' i counts quotes from 1, giving e.g. "receiving 2 of 3 Quotes".
                retstring = String.Format("step 5 :  receiving {0} of {1} Quotes - Quote From {2} files :{3} ", i, quoteinfo.Quotes.Length, insquote.Provider, retstring)
                i += 1
                retdata.InsuranceQuotes.Add(insquote)
            Next


            mQuoteInformation = retdata

            Return retdata
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Probes the service with ClientCheckResponseFromExchange("999"); any exception counts as not
    ''' running, with one message for network errors and another for the rest.
    ''' </summary>
    Private Function isWebServiceRunning() As Boolean
        Try
            ws.ClientCheckResponseFromExchange("999")
            Return True
        Catch ex As Net.WebException
            mLastError = "The web serve isnt avaliable to you"
            Return False
        Catch ex As Exception
            mLastError = "Their is a problem connection to " & ws.Url
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Loads about:blank, pumps Windows messages until the page is idle and complete, injects the
    ''' form from CreateHTMLtoDisplay and submits the element named Auto, so the browser posts
    ''' XMLDATA to ExchangeUrl.
    ''' </summary>
    Private Function LaunchQuoteInBrowser(ByVal page As String) As Boolean
        Try

            With InternetExplorer
                .Navigate2("about:blank")
                .AddressBar = False
                .ToolBar = False
                .Visible = True

                ' DoEvents keeps the UI responsive while waiting; without the wait the Document
                ' may not yet exist.
                Do While .Busy OrElse .ReadyState <> tagREADYSTATE.READYSTATE_COMPLETE
                    System.Windows.Forms.Application.DoEvents()
                Loop

                Dim htmldoc As HTMLDocument = New HTMLDocumentClass
                htmldoc = .Document

                CType(htmldoc, DispHTMLDocument).body.innerHTML = page
                Dim form As HTMLFormElement = CType(CType(htmldoc, DispHTMLDocument).getElementsByName("Auto").item(0), HTMLFormElement)
                CType(form, mshtml.DispHTMLFormElement).submit()
            End With

            Return True
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Reads the embedded eml.xml template and replaces bracketed placeholders with escaped
    ''' credentials, a fresh message GUID, the initiator GUID, a timestamp, the mortgage term and
    ''' loan amount, and per-client fields. Returns Nothing with mLastError set when the resource is
    ''' absent.
    ''' </summary>
    Private Function CreateExtranetLinkingMessage(ByVal initiator_orchestration_id As Guid,
                                                    ByRef Clientinfo As GalnoRix.Intergration.ClientInformation) As String
        Dim sr As Stream
        Dim reader As StreamReader

        sr = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("eml.xml")

        If Not sr Is Nothing Then
            reader = New StreamReader(sr)
            CreateExtranetLinkingMessage = reader.ReadToEnd()
            CreateExtranetLinkingMessage = CreateExtranetLinkingMessage.Replace("[ExwebLoginid]", System.Security.SecurityElement.Escape(Clientinfo.UserName))
            CreateExtranetLinkingMessage = CreateExtranetLinkingMessage.Replace("[ExwebPassword]", System.Security.SecurityElement.Escape(Clientinfo.Password))
            CreateExtranetLinkingMessage = CreateExtranetLinkingMessage.Replace("[GUID]", Guid.NewGuid.ToString)
            CreateExtranetLinkingMessage = CreateExtranetLinkingMessage.Replace("[ExWebinitiator]", initiator_orchestration_id.ToString)
            CreateExtranetLinkingMessage = CreateExtranetLinkingMessage.Replace("[ExwebTimeStamp]", Now.ToString("yyyy-MM-ddTHH:mm:ss.ffff"))


            CreateExtranetLinkingMessage = CreateExtranetLinkingMessage.Replace("[Term]", Clientinfo.Mortgage.SumCoverPeriodTermToYears.ToString)
            CreateExtranetLinkingMessage = CreateExtranetLinkingMessage.Replace("[LoanAmount]", Clientinfo.Mortgage.LoanAmount.ToString)

            ' The response location depends on TestMode, so mTestMode must already hold this run's
            ' value.
            If TestMode Then
                CreateExtranetLinkingMessage = CreateExtranetLinkingMessage.Replace("[response_location]", "TPI-2-Way")
            Else
                CreateExtranetLinkingMessage = CreateExtranetLinkingMessage.Replace("[response_location]", "2-Way~YOUR_RESPONSE_ID")
            End If


            ' Joint and couple holders number clients 1, 2, and so on in list order; single
            ' holders fill the C1 fields from the first client; coupleExSpouses fills the C2
            ' fields from the first client. Other holder values fill none.
            Select Case Clientinfo.InsuranceRequest.Holder
                Case eClientInfoHolderInfo.joint_life_ex_spouses, eClientInfoHolderInfo.couple_life
                    Dim ClientCount As Integer
                    Dim currentClient As Client
                    For Each currentClient In Clientinfo.Clients
                        ClientCount += 1
                        CreateExtranetLinkingMessage = ConvertClientFromXML(currentClient, ClientCount, CreateExtranetLinkingMessage)
                    Next
                Case eClientInfoHolderInfo.single_client, eClientInfoHolderInfo.single_life
                    CreateExtranetLinkingMessage = ConvertClientFromXML(Clientinfo.Clients(0), 1, CreateExtranetLinkingMessage)
                Case eClientInfoHolderInfo.coupleExSpouses
                    CreateExtranetLinkingMessage = ConvertClientFromXML(Clientinfo.Clients(0), 2, CreateExtranetLinkingMessage)
            End Select
            ' Clears every unfilled client placeholder, e.g. [C2surname] for a single client, so
            ' no literal tokens reach the service; any other bracketed token made of C and word
            ' characters is removed too.
            CreateExtranetLinkingMessage = System.Text.RegularExpressions.Regex.Replace(CreateExtranetLinkingMessage, "\[C\w+\]", "")
        Else
            mLastError = "Problem opening or creating resource xml "
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Fills the [C{n}...] tokens for one client, where n is counter, e.g. counter 2 fills
    ''' [C2title]; title and names are XML-escaped, sex is inserted as is and the tax token is
    ''' always blanked.
    ''' </summary>
    Private Function ConvertClientFromXML(ByVal Client As GalnoRix.Intergration.Client, ByVal counter As Integer, ByVal Body As String) As String

        Body = Body.Replace("[C" & counter.ToString & "title]", System.Security.SecurityElement.Escape(Client.Title))
        Body = Body.Replace("[C" & counter.ToString & "forenames]", System.Security.SecurityElement.Escape(Client.Forenames))
        Body = Body.Replace("[C" & counter.ToString & "surname]", System.Security.SecurityElement.Escape(Client.Surname))
        Body = Body.Replace("[C" & counter.ToString & "sex]", Client.Sex)
        Dim strdate As String = Format(Client.Date_of_birth, "yyyy-MM-dd")
        ' A date left at its default formats as 0001-01-01 and is sent as empty.
        If strdate = "0001-01-01" Then strdate = ""
        Body = Body.Replace("[C" & counter.ToString & "dob]", strdate)
        Body = Body.Replace("[C" & counter.ToString & "tax]", "")
        Body = Body.Replace("[C" & counter.ToString & "smoker]", IIf(Client.IsSmoker, "Y", "N").ToString)
        Return Body

    End Function


    ''' <summary>
    ''' Wraps the XML in a hidden input of a post form named Auto; escaping turns quotes and angle
    ''' brackets into entities, so the single-quoted value attribute holds the whole message.
    ''' </summary>
    Private Function CreateHTMLtoDisplay(ByVal xmlmessage As String) As String

        Dim body As StringBuilder = New StringBuilder

        body.Append("<form name='Auto' Id='AutoLogin' Action='" & ExchangeUrl & "' method='post'>")
        body.Append("<input type ='HIDDEN' name='XMLDATA' value='")
        body.Append(System.Security.SecurityElement.Escape(xmlmessage))
        body.Append("' /></form>")
        Return body.ToString

    End Function

    ''' <summary>
    ''' GetFileName keeps only the last path part of the server-supplied name, so files always land
    ''' directly in the temp folder.
    ''' </summary>
    Private Function TempFilePath(ByVal fileName As String) As String
        Return IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetFileName(fileName))
    End Function

    ''' <summary>
    ''' Keys are PDF file names, values their full paths.
    ''' </summary>
    Private Function ListUnzippedFiles(ByVal FileToUnZip As String) As System.Collections.Hashtable
        ListUnzippedFiles = New System.Collections.Hashtable
        UnpackZipFile(FileToUnZip, ListUnzippedFiles)
    End Function
    Private Sub UnpackZipFile(ByVal FileToUnZip As String, ByRef filelist As System.Collections.Hashtable)

        Dim ZipEngine As New CDUnZipNET
        ' GetTempFileName creates an empty temp file; its name without extension, appended to the
        ' temp path, gives a per-call folder, e.g. tmp3F.tmp gives a folder named tmp3F.
        Dim MainTempDir As String = IO.Path.GetTempPath & IO.Path.GetFileNameWithoutExtension(IO.Path.GetTempFileName)
        Try
            With ZipEngine
                .ZIPFile = FileToUnZip
                .RecurseFlag = True
                .Filespec = "*.*"
                .Destination = MainTempDir
                .OverwriteFlag = True 'no real need for this as we are using temp directories for everything, there should no overwite issues.
                .ActionDZ = CDUnZipNET.DUZACTION.UNZIP_EXTRACT
                ' The extract folder itself and all its subfolders are scanned for PDFs.
                Me.ListFiles(MainTempDir, filelist)
                ' The root folder was listed above; each subfolder is listed here and
                ' WalkDirectories lists every folder below it, so each folder is scanned once.
                For Each i As String In IO.Directory.GetDirectories(MainTempDir)
                    Me.ListFiles(i, filelist)
                    WalkDirectories(i, filelist)
                Next
            End With

        Catch ex As Exception
            mLastError = ex.Message
            Throw ex
        End Try
    End Sub

    Private Sub WalkDirectories(ByVal dirz As String, ByRef filelist As System.Collections.Hashtable)
        For Each i As String In IO.Directory.GetDirectories(dirz)

            Me.ListFiles(i, filelist)
            Me.WalkDirectories(i, filelist)

        Next
    End Sub

    ''' <summary>
    ''' Only *.pdf files are taken. Hashtable.Add throws on a duplicate key, so two PDFs with the
    ''' same name in different folders of one zip fail the unpack, which sets mLastError and
    ''' rethrows.
    ''' </summary>
    Private Sub ListFiles(ByVal dirz As String, ByRef filelist As System.Collections.Hashtable)
        'loop through everyfile
        For Each i As String In IO.Directory.GetFiles(dirz, "*.pdf")
            filelist.Add(New IO.FileInfo(i).Name, i)
        Next

    End Sub

    ''' <summary>
    ''' Reads proxy settings with GetSetting from the VB application settings store. An empty user
    ''' name leaves the service's proxy unchanged; otherwise it assigns a proxy with those
    ''' credentials that bypasses local addresses.
    ''' </summary>
    Private Sub setWebService(ByRef ws As Web.Services.Protocols.SoapHttpClientProtocol)
        Dim user As String = GetSetting(appname:="thekey", section:="Proxy", key:="Username")
        If Not user = "" Then
            Dim myproxy As New Net.WebProxy(GetSetting(appname:="thekey", section:="Proxy", key:="Address"), True)
            myproxy.Credentials = New Net.NetworkCredential(user, GetSetting(appname:="thekey", section:="Proxy", key:="password"))

            ws.Proxy = myproxy

        End If

    End Sub

    ''' <summary>
    ''' Chooses the preview or live URL from My.Settings according to TestMode.
    ''' </summary>
    Private ReadOnly Property ExchangeUrl() As String
        Get
            If TestMode Then
                Return My.Settings.ExchangePreviewUrl
            Else
                Return My.Settings.ExchangeUrl
            End If
        End Get
    End Property

    Private ReadOnly Property TestMode() As Boolean
        Get
            Return mTestMode
        End Get
    End Property

    ''' <summary>
    ''' String form of the instance GUID, used to fetch the quotes for the request that Start sent.
    ''' </summary>
    Private ReadOnly Property id() As String
        Get
            Return initiator_orchestration_id.ToString
        End Get
    End Property
End Class
