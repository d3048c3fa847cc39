' Fetches insurance quote results for an id from the quote web service and turns them into
' Document and InsuranceQuote objects while a modal progress dialog is shown. The public entry
' method starts the asynchronous service call and then blocks on the dialog. The service's
' completion handler stores the result, counts the progress steps and starts a BackgroundWorker.
' The worker's job writes each returned file to the temp folder as a Document and fills one quote
' per returned quote from its XML node, and the worker's completion closes the dialog. All state
' is held in shared fields, so lookups must not overlap; cancelling the dialog asks the worker to
' stop and makes the call return False.
Imports GalnoRix.Intergration
Imports System.Text
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Ionic.Zip
Imports System.IO
Imports System.Xml
Imports Quotepersist2

Namespace Exchange
Public Class ProcessResults


    ''' <summary>
    ''' The one instance created per call; Worker_DoWork runs ExecuteJob on it, and it holds the
    ''' result object that the job fills.
    ''' </summary>
    Private Shared _process As ProcessResults
    Private Shared WithEvents Worker As BackgroundWorker
    ''' <summary>
    ''' The result object passed in by the caller; ExecuteJob adds documents and quotes to its
    ''' collections and sets this reference to Nothing when it sees a cancellation.
    ''' </summary>
    Private _returnData As IntergrationReturnedData
    Private Shared WithEvents QuotePersist2 As QuotePersist2.QuotePersist2
    Private Shared ReportProgressDialog As ReportProgressDialog
    ''' <summary>
    ''' Bar value for each progress step, computed in ExecuteJob as 100 divided by
    ''' ProgressBarCounter and rounded to a whole number.
    ''' </summary>
    Private Shared percentIncrement As Integer
    Private Shared _QuotePersist2QuoteInfo As QuoteInfo
    ''' <summary>
    ''' Total progress steps: one for each quote, one for each file attached to a quote, and one for
    ''' each top-level file.
    ''' </summary>
    Private Shared ProgressBarCounter As Integer
    ''' <summary>
    ''' Value returned to the caller; it starts True on each call and is set False by a service
    ''' error, an empty result, a worker exception or a user cancel.
    ''' </summary>
    Private Shared returnStatus As Boolean
    ''' <summary>
    ''' Error text handed back through the caller's ByRef argument; it starts as the caller's
    ''' incoming text, a service or job error replaces it, and an exception in the entry method
    ''' appends to it.
    ''' </summary>
    Private Shared _errorMessage As String
    ''' <summary>
    ''' Gets each quote's XML node as FillQuote processes it and is cleared at the start of every
    ''' call, so after a call it holds only that call's nodes.
    ''' </summary>
    Public Shared TracedocsList As New List(Of System.Xml.XmlNode)

    ''' <summary>
    ''' The dialog's result decides the outcome: OK keeps the status the handlers set, Cancel stops
    ''' the worker and forces False, and Abort, which follows a service error, keeps the False set
    ''' by the completion handler.
    ''' </summary>
    Public Shared Function ClientGetInsuranceQuoteInfo(ByVal id As String, ByRef ErrorMessage As String, ByRef ReturnData As IntergrationReturnedData, ByVal ws As QuotePersist2.QuotePersist2) As Boolean
        Try
            TracedocsList.Clear()
            _errorMessage = ErrorMessage
            returnStatus = True
            _process = New ProcessResults(ReturnData, ws)

            ' The service call starts before the dialog is created, which is why the completion
            ' handlers check ReportProgressDialog for Nothing before they close it.
            GetResultsFromQuotepersist2()

            ReportProgressDialog = New ReportProgressDialog

            ' ShowDialog blocks until a handler closes the dialog or the user cancels, so the code
            ' after it runs only once the work has ended or been abandoned.
            Dim result As DialogResult = ReportProgressDialog.ShowDialog()
            If result = DialogResult.OK Then
            ElseIf result = DialogResult.Cancel Then
                If Worker IsNot Nothing Then
                    ' CancelAsync only sets CancellationPending; the job checks that flag before
                    ' each file and quote and stops at the next check.
                    Worker.CancelAsync()
                End If
                AddTraceLog("-1 Closed by user Good by.")
                returnStatus = False
            End If
            ErrorMessage = _errorMessage
            Return returnStatus
        Catch ex As Exception
            ' The exception text is appended to any existing message and copied out, and no Return
            ' follows, so the function yields False, the Boolean default.
            _errorMessage &= ex.ToString
            ErrorMessage = _errorMessage
        End Try
    End Function

    ''' <summary>
    ''' Keeps the caller's result object on the instance and stores the service proxy in the shared
    ''' WithEvents field, which attaches the completion handler before the call starts.
    ''' </summary>
    Private Sub New(ByRef ReturnData As IntergrationReturnedData, ByVal ws As QuotePersist2.QuotePersist2)
        _returnData = ReturnData
        ProcessResults.QuotePersist2 = ws
    End Sub


    ''' <summary>
    ''' Starts the asynchronous lookup; the result arrives in the
    ''' ClientGetInsuranceQuoteInfoCompleted handler below.
    ''' </summary>
    Private Shared Sub GetResultsFromQuotepersist2()
        QuotePersist2.ClientGetInsuranceQuoteInfoAsync(Id)
    End Sub

    ''' <summary>
    ''' For an empty result the worker is still started: ExecuteJob then returns at once and the
    ''' worker's completion closes the dialog with OK, so the call returns the False set in this
    ''' handler.
    ''' </summary>
    Private Shared Sub QuotePersist2_ClientGetInsuranceQuoteInfoCompleted(ByVal sender As Object, ByVal e As Quotepersist2.ClientGetInsuranceQuoteInfoCompletedEventArgs) Handles QuotePersist2.ClientGetInsuranceQuoteInfoCompleted
        Try
            If (e.Error IsNot Nothing) Then
                _errorMessage = e.Error.Message.ToString
                ' No worker starts, so the dialog is closed here and the call returns False.
                returnStatus = False
                If ReportProgressDialog IsNot Nothing Then
                    ReportProgressDialog.DialogResult = DialogResult.Abort
                    ReportProgressDialog.Close()
                End If
                Exit Sub
            End If

            _QuotePersist2QuoteInfo = e.Result
            If isQuoteReturnedFromQuotepersist2Empty() Then
                AddTraceLog("10 No Quotes or Documents returned from web service.")
                returnStatus = False
            Else
                AddTraceLog("10 Got Quoteinfo from Quotepersist2 [Quotes " & _QuotePersist2QuoteInfo.Quotes.Length.ToString & "] Ok")
            End If

            'handle progress for progress bar

            ProgressBarCounter = 0
            ' Example: two quotes with three files each plus four top-level files give 1+3 + 1+3 +
            ' 4 = 12 steps. For an empty result no counting happens and the count stays zero.
            If Not isQuoteReturnedFromQuotepersist2Empty() Then
                For Each Quote As Quotepersist2.Quote In _QuotePersist2QuoteInfo.Quotes
                    ProgressBarCounter = ProgressBarCounter + 1
                    ProgressBarCounter = ProgressBarCounter + Quote.Files.Length
                Next
                ProgressBarCounter = ProgressBarCounter + _QuotePersist2QuoteInfo.Files.Length
            End If
            ' A new worker is created for each result, and the shared WithEvents field attaches
            ' the DoWork, ProgressChanged and RunWorkerCompleted handlers to it.
            Worker = New BackgroundWorker()
            Worker.WorkerReportsProgress = True
            Worker.WorkerSupportsCancellation = True

            Worker.RunWorkerAsync()

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Runs on the worker thread and forwards to ExecuteJob on the instance created by the entry
    ''' method.
    ''' </summary>
    Private Shared Sub Worker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Worker.DoWork
        _process.ExecuteJob()
    End Sub

    ''' <summary>
    ''' Adds every top-level file as a document and then one filled quote for each returned quote,
    ''' reporting progress as running step numbers that carry on from the files into the quotes. An
    ''' exception records its message plus any inner message and is rethrown, so the worker's
    ''' completion receives it in e.Error.
    ''' </summary>
    Private Sub ExecuteJob()
        Try
            ' This check comes before the division below, which would otherwise divide by a step
            ' count of zero.
            If isQuoteReturnedFromQuotepersist2Empty() Then
                Exit Sub
            End If

            ' With 12 steps, 100 / 12 is 8.33, which converts to 8; the last step then shows 96
            ' rather than 100.
            percentIncrement = Convert.ToInt32(100 / ProgressBarCounter)
            Dim Counter = 1
            For Each file As Quotepersist2.File In _QuotePersist2QuoteInfo.Files
                ' Cancellation is checked before each file; the job sets the instance's result
                ' reference to Nothing and ends without adding anything more.
                If Worker.CancellationPending = True Then
                    'Cancel the worker process
                    _returnData = Nothing
                    Exit Sub
                End If
                ' Top-level files get no provider name and take the sum assured and term from the
                ' request, not from any quote.
                _returnData.Documents.Add(ProcessQuotes.CreateIntegrationDocument(file, "", ClientInfo.InsuranceRequest.BenefitAmount, ClientInfo.InsuranceRequest.Term))
                ' The first argument is the step number, not a percentage; Worker_ProgressChanged
                ' multiplies it by percentIncrement.
                Worker.ReportProgress(Counter, String.Format("getting file {0} of {1} files ", Counter, _QuotePersist2QuoteInfo.Files.Length))
                Counter = Counter + 1
            Next
            AddTraceLog("11 ZipFiles from Quotepersist2 [Files " & _QuotePersist2QuoteInfo.Files.Length.ToString & "] Ok")
            'process quotes returned from quotepersist2

            AddTraceLog("12 Adding quotes ")
            ' Counter carries on from the file steps; FillQuote takes it ByRef and advances it
            ' once for the quote and once for each attached file. Example: after four top-level
            ' files the first quote reports 5 and its three files report 6, 7 and 8.
            For Each quote As Quotepersist2.Quote In _QuotePersist2QuoteInfo.Quotes
                If Worker.CancellationPending = True Then
                    'Cancel the worker process
                    _returnData = Nothing
                    Exit Sub
                End If
                Dim returnQuote As New InsuranceQuote
                AddTraceLog("    quote added ")
                Dim filledQuote As InsuranceQuote = ProcessQuotes.FillQuote(quote, Counter)
                ' FillQuote returns Nothing when it sees a cancellation, and that quote is not
                ' added; the check at the start of the next pass then ends the job.
                If filledQuote IsNot Nothing Then
                    _returnData.InsuranceQuotes.Add(filledQuote)
                End If

            Next
        Catch ex As Exception
            _errorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                _errorMessage &= Environment.NewLine & ex.InnerException.Message
            End If
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' e.ProgressPercentage carries the step number passed to ReportProgress, so it is scaled by
    ''' percentIncrement before it goes on the bar.
    ''' </summary>
    Private Shared Sub Worker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles Worker.ProgressChanged
        ' Example: 13 steps at 8 each reach 104 on the last step. Anything above 100 is shown as
        ' 100, which keeps the bar within 0 to 100.
        Dim NetValue As Integer = e.ProgressPercentage * percentIncrement
        If NetValue > 100 Then
            NetValue = 100
        End If
        ReportProgressDialog.ProgressBar1.Value = NetValue
    End Sub


    ''' <summary>
    ''' An exception in ExecuteJob arrives as e.Error and sets the status to False; in every case
    ''' the dialog closes with OK, so the entry method keeps whatever status the handlers set.
    ''' </summary>
    Private Shared Sub Worker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles Worker.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            returnStatus = False
        End If
        If ReportProgressDialog IsNot Nothing Then
            ReportProgressDialog.DialogResult = DialogResult.OK
            ReportProgressDialog.Close()
        End If
    End Sub

    'determines wether the webservice processing was complete and there is something to be processed 

    Private Shared Function isQuoteReturnedFromQuotepersist2Empty() As Boolean
        ' Counts as empty when no result arrived, when the file array is Nothing, or when there
        ' are neither quotes nor top-level files; quotes without top-level files, or the reverse,
        ' count as not empty.
        If _QuotePersist2QuoteInfo Is Nothing Then
            Return True
        ElseIf _QuotePersist2QuoteInfo.Files Is Nothing Then
            Return True
        ElseIf _QuotePersist2QuoteInfo.Quotes.Length = 0 And _QuotePersist2QuoteInfo.Files.Length = 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Shared helpers that turn service files into Documents and service quote XML into
    ''' InsuranceQuote objects; the private constructor stops instances from being created.
    ''' </summary>
    <Serializable()> Private NotInheritable Class ProcessQuotes

        Private Sub New()
        End Sub


        ''' <summary>
        ''' Writes the file's bytes to the temp folder under the file's own name and returns a
        ''' Document for that path, with a comma-separated description built from the document kind,
        ''' provider, integration type, product category, sum assured and term.
        ''' </summary>
        Public Shared Function CreateIntegrationDocument(ByVal file As Quotepersist2.File, ByVal providername As String, ByVal sumassured As Decimal, ByVal term As Integer) As Document
            Dim tempFolder = Path.GetFullPath(Path.GetTempPath)
            Dim DocumentName = Path.GetFullPath(Path.Combine(tempFolder, file.Name))
            ' GetFullPath resolves parts such as ".." first, so a name that would land outside the
            ' temp folder fails this prefix test; a name starting with "..\" resolves into the
            ' temp folder's parent and is rejected.
            If Not DocumentName.StartsWith(tempFolder, StringComparison.OrdinalIgnoreCase) Then
                Throw New ExchangeException("unexpected document name " & file.Name)
            End If
            ' Any existing file with the same name is removed first, so a file from an earlier
            ' lookup is replaced.
            If IO.File.Exists(DocumentName) Then IO.File.Delete(DocumentName)
            My.Computer.FileSystem.WriteAllBytes(DocumentName, file.Data, False)

            Dim description = New StringBuilder(GetDocumentDescription(file.Description))
            ' The provider name is appended only to illustrations; comparison documents never get
            ' it, and neither do top-level files, which pass an empty name.
            If Not String.IsNullOrEmpty(providername) AndAlso description.ToString = "Illustration:" Then
                description.Append(providername).Append(",")
            End If
            If Not String.IsNullOrEmpty(ClientInfo.IntegrationType.ToString) Then
                description.Append(ClientInfo.IntegrationType.ToString).Append(",")
            End If


            If Not String.IsNullOrEmpty(PostData.SelectedProduct.Category.ToString) Then
                description.Append(PostData.SelectedProduct.Category.ToString.Replace("_", " ")).Append(",")
            End If


            ' A zero sum assured or term is left out. Example: 250000 is formatted as currency in
            ' the application culture, then any grouping commas are removed so that commas only
            ' separate the parts of the description.
            If Not sumassured = 0 Then
                description.Append(sumassured.ToString("C", My.Application.Culture).Replace(",", "")).Append(",")
            End If
            If Not term = 0 Then
                ' Example: a term of 20 ends the description with "20 Years" and no trailing
                ' comma.
                description.Append(term).Append(" Years")
            End If

            Return New GalnoRix.Intergration.Document(DocumentName, description.ToString, False, False)
        End Function

        ''' <summary>
        ''' Builds one InsuranceQuote from a service quote: product type and category come from the
        ''' request, other fields from the quote's XML node, followed by product details,
        ''' application data and one document per attached file. counter is advanced ByRef once for
        ''' the quote and once per file, so step numbers continue across calls; on cancellation it
        ''' clears the shared result and returns Nothing.
        ''' </summary>
        Public Shared Function FillQuote(ByVal WebQuote As Quotepersist2.Quote, ByRef counter As Integer) As InsuranceQuote

            Dim quote = New InsuranceQuote()
            ' The node is recorded before the cancellation check, so a cancelled quote still
            ' appears in the trace list.
            TracedocsList.Add(WebQuote.ClientInfo)

            Dim webquoteQuoteinfo = WebQuote.ClientInfo
            If ProcessResults.Worker.CancellationPending = True Then
                _QuotePersist2QuoteInfo = Nothing

                Return Nothing
            End If


            ' In Solidify mode the type and category come from the selected product; otherwise
            ' they come straight from the request.
            If clientinfo.mode = Mode.Solidify Then
                quote.ProductType = GetProductType(PostData.SelectedProduct.Type)
                quote.Category = PostData.SelectedProduct.Category.ToString.Replace("_", " ")
            Else
                quote.Category = ClientInfo.Category
                quote.ProductType = ClientInfo.IntegrationType
            End If


            ' XPath paths that start with // search the whole document that owns the node, and
            ' SelectSingleNode returns the first match in document order.
            If Not webquoteQuoteinfo.SelectSingleNode("//ProductName") Is Nothing Then
                quote.ProductName = webquoteQuoteinfo.SelectSingleNode("//ProductName").InnerText
            End If

            If Not webquoteQuoteinfo.SelectSingleNode("//@Originator") Is Nothing Then
                ' Any literal "&amp;" text in the originator is replaced with the word And.
                quote.Provider = webquoteQuoteinfo.SelectSingleNode("//@Originator").InnerText.Replace("&amp;", "And")
            End If
            If Not webquoteQuoteinfo.SelectSingleNode("//Notes") Is Nothing Then
                quote.Notes = webquoteQuoteinfo.SelectSingleNode("//Notes").InnerText.Replace("~", " ")
            End If
            If Not webquoteQuoteinfo.SelectSingleNode("//Premium") Is Nothing Then
                ' GetDecimal returns zero for missing or unparseable text, and a zero premium
                ' leaves the quote's Premium unchanged.
                Dim PremiumStr = GetDecimal(webquoteQuoteinfo.SelectSingleNode("//Premium").InnerText)
           
                If Not PremiumStr = 0 Then quote.Premium = PremiumStr
            End If
            If Not webquoteQuoteinfo.SelectSingleNode("//InitialCommision") Is Nothing Then
                quote.InitialCommission = GetDecimal(webquoteQuoteinfo.SelectSingleNode("//InitialCommision").InnerText)
            End If
            If Not webquoteQuoteinfo.SelectSingleNode("//PremiumFrequency") Is Nothing Then
                quote.PremiumFrequency = GetPremiumFrequency(webquoteQuoteinfo.SelectSingleNode("//PremiumFrequency").InnerText)
            Else
                quote.PremiumFrequency = eInsuranceQuotePremiumFrequency.Monthly
            End If
            quote.Holder = ClientInfo.InsuranceRequest.Holder

            ' Only these product types get filled with details; the critical illness and income
            ' protection fillers each end by calling FillLifeQuote, so every listed type also gets
            ' its life details filled.
            Select Case quote.ProductType
                Case eIntegrationType.CriticalIllness, eIntegrationType.WholeOfLife
                    FillCriticalIllnessQuote(quote, WebQuote.ClientInfo)
                Case eIntegrationType.Life
                    FillLifeQuote(quote, WebQuote.ClientInfo)
                Case eIntegrationType.IncomeProtection
                    FillIncomeProtectionQuote(quote, WebQuote.ClientInfo)
            End Select

            FillApplicationData(quote, WebQuote.ClientInfo)
            ' The quote itself counts as one progress step before its files.
            ProcessResults.Worker.ReportProgress(counter, Nothing)
            counter = counter + 1
            webquoteQuoteinfo = Nothing

            For Each file As Quotepersist2.File In WebQuote.Files
                If ProcessResults.Worker.CancellationPending = True Then
                    _QuotePersist2QuoteInfo = Nothing
                    Return Nothing
                End If
                ' For comparison documents the description's sum assured and term come from the
                ' request; for other documents they come from the quote's product details.
                quote.Documents.Add(CreateIntegrationDocument(file, quote.Provider, SetDocumentDescriptionSumAssured(quote, file.Description), SetDocumentDescriptionTerm(quote, file.Description)))
                ProcessResults.Worker.ReportProgress(counter, Nothing)
                counter = counter + 1
            Next

            Return quote
        End Function

        ''' <summary>
        ''' Returns the request term for comparison documents and otherwise the term from the
        ''' quote's product detail; a product type that matches no case ends without a Return,
        ''' giving zero, which CreateIntegrationDocument leaves out of the description.
        ''' </summary>
        Private Shared Function SetDocumentDescriptionTerm(ByVal quote As InsuranceQuote, ByVal DocumentDescription As String) As Integer
            If isComparisonDoc(DocumentDescription) Then
                Return DecToInt(ClientInfo.InsuranceRequest.Term)
            Else
                Select Case quote.ProductType
                    Case eIntegrationType.WholeOfLife, eIntegrationType.CriticalIllness
                        Return quote.CriticalIllness.TermYears
                    Case eIntegrationType.Life
                        Return quote.LifeQuote.TermsYears
                    Case eIntegrationType.IncomeProtection
                        Return quote.IncomeProtectionQuote.TermsYears
                End Select
            End If
        End Function

        ''' <summary>
        ''' Chooses the amount the same way: the request benefit for comparisons, otherwise the
        ''' detail's sum assured, or the level of benefit for income protection; types that match no
        ''' case give zero.
        ''' </summary>
        Private Shared Function SetDocumentDescriptionSumAssured(ByVal quote As InsuranceQuote, ByVal DocumentDescription As String) As Integer
            If isComparisonDoc(DocumentDescription) Then
                Return DecToInt(ClientInfo.InsuranceRequest.BenefitAmount)
            Else
                Select Case quote.ProductType
                    Case eIntegrationType.WholeOfLife, eIntegrationType.CriticalIllness
                        Return quote.CriticalIllness.SumAssured
                    Case eIntegrationType.Life
                        Return quote.LifeQuote.SumAssured
                    Case eIntegrationType.IncomeProtection
                        Return quote.IncomeProtectionQuote.LevelOfBenefit
                End Select
            End If

        End Function

        ''' <summary>
        ''' The test is case-sensitive, so "comparison quote" does not count.
        ''' </summary>
        Private Shared Function isComparisonDoc(ByVal value As String) As Boolean
            If value.StartsWith("Comparison") Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' The label returned here starts every description and is compared exactly with
        ''' "Illustration:" when deciding whether to add the provider name.
        ''' </summary>
        Private Shared Function GetDocumentDescription(ByVal value As String) As String
            If isComparisonDoc(value) Then
                Return "Comparison Quote:"
            Else
                Return "Illustration:"
            End If
        End Function

        ''' <summary>
        ''' TryParse uses the current culture and leaves zero on failure. Example: "1,250.50" parses
        ''' as 1250.50 where the comma groups thousands, and "n/a" gives 0.
        ''' </summary>
        Private Shared Function GetDecimal(ByVal value As String) As Decimal
            Dim d = 0D
            Decimal.TryParse(value, d)
            Return d
        End Function

        ''' <summary>
        ''' Integer parsing accepts no grouping separators or decimal part, so "250,000" and "20.5"
        ''' both give 0.
        ''' </summary>
        Private Shared Function GetInteger(ByVal value As String) As Integer
            Dim y = 0
            Integer.TryParse(value, y)
            Return y
        End Function

        ''' <summary>
        ''' Matches without regard to case; any other text ends without a Return, so the caller gets
        ''' the enum's zero value.
        ''' </summary>
        Private Shared Function GetPremiumFrequency(ByVal value As String) As eInsuranceQuotePremiumFrequency
            Select Case value.ToLower
                Case "weekly" : Return eInsuranceQuotePremiumFrequency.Weekly
                Case "monthly" : Return eInsuranceQuotePremiumFrequency.Monthly
                Case "quarterly" : Return eInsuranceQuotePremiumFrequency.Quarterly
                Case "annually" : Return eInsuranceQuotePremiumFrequency.Yearly
                Case "single payment", "once", "one off" : Return eInsuranceQuotePremiumFrequency.SinglePayment
            End Select
        End Function

        ''' <summary>
        ''' The checks run in order, so text containing both "level" and "decreasing" maps to Level;
        ''' text with none of the three words also maps to Level.
        ''' </summary>
        Private Shared Function GetLevel(ByVal value As String) As eInsuranceCoverLevel
            If value.ToLower.Contains("level") Then
                Return eInsuranceCoverLevel.Level
            ElseIf value.ToLower.Contains("decreasing") Then
                Return eInsuranceCoverLevel.Decreasing
            ElseIf value.ToLower.Contains("increasing") Then
                Return eInsuranceCoverLevel.Increasing
            End If
            Return eInsuranceCoverLevel.Level
        End Function

        Private Shared Function GetProductSubType(ByVal value As String) As String
            Return value.Replace("_", " ")
        End Function

        ''' <summary>
        ''' The first matching case wins, and text that matches no case maps to Life.
        ''' </summary>
        Private Shared Function GetProductType(ByVal value As String) As eIntegrationType
            Select Case value
                Case "Term Protection"
                    Return eIntegrationType.Life
                Case "Whole Life Protection"
                    Return eIntegrationType.CriticalIllness
                Case "Term Protection"
                    Return eIntegrationType.IncomeProtection
            End Select
            Return eIntegrationType.Life
        End Function

        ''' <summary>
        ''' Maps the four product kinds shown; any other value throws ExchangeException.
        ''' </summary>
        Private Shared Function GetProductType(ByVal value As ProductType) As eIntegrationType
            Select Case value
                Case ProductType.CIC
                    Return eIntegrationType.CriticalIllness
                Case ProductType.Phi
                    Return eIntegrationType.IncomeProtection
                Case ProductType.Term
                    Return eIntegrationType.Life
                Case ProductType.Ci_Wol
                    Return eIntegrationType.WholeOfLife
                Case Else
                    Throw New ExchangeException("unexpected type for creating a product " & value.ToString)
            End Select

        End Function

        ''' <summary>
        ''' Each life field takes the XML value when its node exists and otherwise the request's
        ''' value; terminal illness cover is left unchanged when its node is absent. It also ensures
        ''' a CriticalIllness detail exists and sets its sum assured from CISumAssured or the
        ''' request.
        ''' </summary>
        Private Shared Sub FillLifeQuote(ByVal Quote As InsuranceQuote, ByVal webquoteQuoteInfo As XmlNode)

            With webquoteQuoteInfo
                If Not .SelectSingleNode("//ProductOption") Is Nothing Then
                    Quote.LifeQuote.HasGuaranteedPremium = isGaranteed(webquoteQuoteInfo.SelectSingleNode("//ProductOption").InnerText)
                Else
                    Quote.LifeQuote.HasGuaranteedPremium = ClientInfo.InsuranceRequest.IsGuaranteed
                End If

                If Not .SelectSingleNode("//Level") Is Nothing Then
                    Quote.LifeQuote.CoverLevel = GetLevel(.SelectSingleNode("//Level").InnerText)
                Else
                    Quote.LifeQuote.CoverLevel = eInsuranceCoverLevel.Level
                End If

                If Not .SelectSingleNode("//IncludesCriticalIllness") Is Nothing Then
                    ' A node that is present but empty falls back to the request's flag; a node
                    ' with any text other than "Yes" gives False, even when the request's flag is
                    ' True.
                    Quote.LifeQuote.IncludesCriticalIllness = getBooleanValue(.SelectSingleNode("//IncludesCriticalIllness").InnerText, ClientInfo.InsuranceRequest.isCriticalIllness)
                Else
                    Quote.LifeQuote.IncludesCriticalIllness = ClientInfo.InsuranceRequest.isCriticalIllness
                End If

                If Not .SelectSingleNode("//HasTerminalIllnessCover") Is Nothing Then
                    Quote.LifeQuote.HasTerminalIllnessCover = getBooleanValue(.SelectSingleNode("//HasTerminalIllnessCover").InnerText, ClientInfo.InsuranceRequest.IncludeTerminalIllness)
                End If

                If Not .SelectSingleNode("//Waiver") Is Nothing Then
                    Quote.LifeQuote.Wavier = getBooleanValue(.SelectSingleNode("//Waiver").InnerText, ClientInfo.InsuranceRequest.HasWaiver)
                Else
                    Quote.LifeQuote.Wavier = ClientInfo.InsuranceRequest.HasWaiver
                End If

                If Not .SelectSingleNode("//TermYears") Is Nothing Then
                    Quote.LifeQuote.TermsYears = GetInteger(.SelectSingleNode("//TermYears").InnerText)
                Else
                    Quote.LifeQuote.TermsYears = ClientInfo.InsuranceRequest.Term
                End If

                If Not .SelectSingleNode("//SumAssured") Is Nothing Then
                    Quote.LifeQuote.SumAssured = GetInteger(.SelectSingleNode("//SumAssured").InnerText)
                Else
                    Quote.LifeQuote.SumAssured = DecToInt(ClientInfo.InsuranceRequest.BenefitAmount)
                End If


                ' The detail is created only when it is missing, so one already built by
                ' FillCriticalIllnessQuote is kept.
                If Quote.CriticalIllness Is Nothing Then Quote.CriticalIllness = New CriticalIllnessDetail

                With ClientInfo.InsuranceRequest
                    If Not webquoteQuoteInfo.SelectSingleNode("//CISumAssured") Is Nothing Then
                        Quote.CriticalIllness.SumAssured = GetInteger(webquoteQuoteInfo.SelectSingleNode("//CISumAssured").InnerText)
                    Else
                        Quote.CriticalIllness.SumAssured = DecToInt(.CISumassured)
                    End If

                End With

            End With
        End Sub

        ''' <summary>
        ''' Replaces the CriticalIllness detail with a new one, fills guarantee, term, sum assured
        ''' and terminal illness cover from the XML or the request, then calls FillLifeQuote for the
        ''' life fields.
        ''' </summary>
        Private Shared Sub FillCriticalIllnessQuote(ByVal Quote As InsuranceQuote, ByVal webquoteQuoteInfo As XmlNode)
            Quote.CriticalIllness = New CriticalIllnessDetail
            With webquoteQuoteInfo
                If Not .SelectSingleNode("//ProductOption") Is Nothing Then
                    Quote.CriticalIllness.HasGuaranteedPremium = isGaranteed(webquoteQuoteInfo.SelectSingleNode("//ProductOption").InnerText)
                Else
                    Quote.CriticalIllness.HasGuaranteedPremium = ClientInfo.InsuranceRequest.IsGuaranteed
                End If


                If Not .SelectSingleNode("//TermYears") Is Nothing Then
                    Quote.CriticalIllness.TermYears = GetInteger(.SelectSingleNode("//TermYears").InnerText)
                Else
                    Quote.CriticalIllness.TermYears = ClientInfo.InsuranceRequest.Term
                End If

                If Not .SelectSingleNode("//SumAssured") Is Nothing Then
                    Quote.CriticalIllness.SumAssured = GetInteger(.SelectSingleNode("//SumAssured").InnerText)
                Else
                    With ClientInfo.InsuranceRequest

                        Quote.CriticalIllness.SumAssured = DecToInt(.CISumassured)
                    End With
                End If

                If Not .SelectSingleNode("//TermYears") Is Nothing Then
                    Quote.CriticalIllness.TermYears = GetInteger(.SelectSingleNode("//TermYears").InnerText)
                Else
                    Quote.CriticalIllness.TermYears = ClientInfo.InsuranceRequest.Term
                End If

                If Not .SelectSingleNode("//HasTerminalIllnessCover") Is Nothing Then
                    Quote.CriticalIllness.HasTerminalIllnessCover = getBooleanValue(.SelectSingleNode("//HasTerminalIllnessCover").InnerText, ClientInfo.InsuranceRequest.IncludeTerminalIllness)
                End If
                FillLifeQuote(Quote, webquoteQuoteInfo)

            End With
        End Sub

        ''' <summary>
        ''' Creates a new income protection detail and fills it from the XML; when their nodes are
        ''' missing, deferred period, level of income and payable-for become zero, basis becomes an
        ''' empty string, and the other fields take request values. It then calls FillLifeQuote.
        ''' </summary>
        Private Shared Sub FillIncomeProtectionQuote(ByVal Quote As InsuranceQuote, ByVal webquoteQuoteInfo As XmlNode)
            With webquoteQuoteInfo

                Quote.IncomeProtectionQuote = New IncomeProtectionDetail
                If Not .SelectSingleNode("//Level") Is Nothing Then
                    Quote.IncomeProtectionQuote.CoverLevel = GetLevel(.SelectSingleNode("//Level").InnerText)
                Else
                    Quote.IncomeProtectionQuote.CoverLevel = eInsuranceCoverLevel.Level
                End If

                If Not .SelectSingleNode("//IncludesCriticalIllness") Is Nothing Then
                    Quote.IncomeProtectionQuote.IncludesCriticalIllness = getBooleanValue(.SelectSingleNode("//IncludesCriticalIllness").InnerText, ClientInfo.InsuranceRequest.isCriticalIllness)
                Else
                    Quote.IncomeProtectionQuote.IncludesCriticalIllness = ClientInfo.InsuranceRequest.isCriticalIllness
                End If


                If Not .SelectSingleNode("//HasTerminalIllnessCover") Is Nothing Then
                    Quote.IncomeProtectionQuote.HasTerminalIllnessCover = getBooleanValue(.SelectSingleNode("//HasTerminalIllnessCover").InnerText, ClientInfo.InsuranceRequest.IncludeTerminalIllness)
                End If

                Quote.IncomeProtectionQuote.LevelOfBenefit = Quote.IncomeProtectionQuote.SumAssured

                If Not .SelectSingleNode("//TermYears") Is Nothing Then
                    Quote.IncomeProtectionQuote.TermsYears = GetInteger(.SelectSingleNode("//TermYears").InnerText)
                Else
                    Quote.IncomeProtectionQuote.TermsYears = ClientInfo.InsuranceRequest.Term
                End If

                If Not .SelectSingleNode("//Waiver") Is Nothing Then
                    Quote.IncomeProtectionQuote.Wavier = getBooleanValue(.SelectSingleNode("//Waiver").InnerText, ClientInfo.InsuranceRequest.HasWaiver)
                Else
                    Quote.IncomeProtectionQuote.Wavier = ClientInfo.InsuranceRequest.HasWaiver
                End If

                If Not .SelectSingleNode("//ProductOption") Is Nothing Then
                    Quote.IncomeProtectionQuote.HasGuaranteedPremium = isGaranteed(.SelectSingleNode("//ProductOption").InnerText)
                Else
                    Quote.IncomeProtectionQuote.HasGuaranteedPremium = ClientInfo.InsuranceRequest.IsGuaranteed
                End If


                If Not .SelectSingleNode("//DefferedPeriod") Is Nothing Then
                    Quote.IncomeProtectionQuote.DeferedPeriodWeeks = GetInteger(.SelectSingleNode("//DefferedPeriod").InnerText)
                Else
                    Quote.IncomeProtectionQuote.DeferedPeriodWeeks = 0
                End If

                If Not .SelectSingleNode("//Basis") Is Nothing Then
                    ' The basis text is stored exactly as given, without parsing.
                    Quote.IncomeProtectionQuote.IncreasingByRate = .SelectSingleNode("//Basis").InnerText
                Else
                    Quote.IncomeProtectionQuote.IncreasingByRate = ""
                End If

                If Not .SelectSingleNode("//LevelOfIncome") Is Nothing Then
                    Quote.IncomeProtectionQuote.LevelOfBenefit = GetInteger(.SelectSingleNode("//LevelOfIncome").InnerText)
                Else
                    Quote.IncomeProtectionQuote.LevelOfBenefit = 0
                End If

                If Not .SelectSingleNode("//PayableFor") Is Nothing Then
                    Quote.IncomeProtectionQuote.PayableFor = GetInteger(.SelectSingleNode("//PayableFor").InnerText)
                Else
                    Quote.IncomeProtectionQuote.PayableFor = 0
                End If

                If Not .SelectSingleNode("//SumAssured") Is Nothing Then
                    Quote.IncomeProtectionQuote.SumAssured = GetInteger(.SelectSingleNode("//SumAssured").InnerText)
                Else
                    Quote.IncomeProtectionQuote.SumAssured = DecToInt(ClientInfo.InsuranceRequest.BenefitAmount)
                End If

                FillLifeQuote(Quote, webquoteQuoteInfo)

            End With
        End Sub

        ''' <summary>
        ''' Replaces the quote's application data, recording the integration name and service id
        ''' and, when an Orcid attribute exists, the comparison reference and provider id.
        ''' </summary>
        Private Shared Sub FillApplicationData(ByVal Quote As InsuranceQuote, ByVal webquoteQuoteInfo As XmlNode)
            With webquoteQuoteInfo
                Quote.ApplicationData = New ApplicationData
                Quote.ApplicationData.ComparisonAdviceProcessID = Id.ToString
                If Not .SelectSingleNode("//@Orcid") Is Nothing Then
                    Dim orcid As String = webquoteQuoteInfo.SelectSingleNode("//@Orcid").InnerText

                    ' ProviderId becomes "-1" whenever an Orcid attribute exists and stays "-1" if
                    ' the value has no underscore.
                    Quote.ProviderId = "-1"
                    Quote.ApplicationData.ComparisonRef = orcid
                    ' Example: "ABC123_45" gives reference "ABC123" and provider id "45"; "A_B_C"
                    ' gives reference "A" and provider id "B".
                    If orcid.Contains("_") Then
                        Dim splitcomparisonProviderId = orcid.Split("_"c)
                        Quote.ApplicationData.ComparisonRef = splitcomparisonProviderId(0)
                        If splitcomparisonProviderId.Length > 0 Then
                            Quote.ProviderId = splitcomparisonProviderId(1)
                        End If
                    End If

                End If
                Quote.ApplicationData.Integration = String.Format("{0} ({1})", "Exchange2.dll", My.Application.Info.AssemblyName)
                Quote.ApplicationData.TheirServiceId = Messages.GetServiceIDReQuote
            End With
        End Sub

        ''' <summary>
        ''' Values at or above Int32.MaxValue give 0; other values round to the nearest whole
        ''' number, with halves going to the even neighbour, so 150000.6 gives 150001 and 2.5 gives
        ''' 2.
        ''' </summary>
        Private Shared Function DecToInt(ByVal value As Decimal) As Integer
            If value < Int32.MaxValue Then
                Return Convert.ToInt32(value)
            Else
                Return 0
            End If
        End Function

        ''' <summary>
        ''' Empty text falls back to the request's setting; otherwise only "guaranteed rates",
        ''' ignoring case and surrounding spaces, counts as guaranteed, so "Reviewable" gives False.
        ''' </summary>
        Private Shared Function isGaranteed(ByVal value As String) As Boolean
            If String.IsNullOrEmpty(value) Then
                Return ClientInfo.InsuranceRequest.IsGuaranteed
            Else
                Return value.Trim.ToLower = "guaranteed rates"
            End If
        End Function

        ''' <summary>
        ''' Empty text returns the default; any other text is True only when it equals "Yes" exactly
        ''' after trimming.
        ''' </summary>
        Private Shared Function getBooleanValue(ByVal value As String, ByVal [default] As Boolean) As Boolean
            If (String.IsNullOrEmpty(value)) Then
                Return [default]
            Else
                Return value.Trim = "Yes"
            End If
        End Function

    End Class
End Class
End Namespace
