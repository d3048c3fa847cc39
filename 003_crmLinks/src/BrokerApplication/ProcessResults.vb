' Converts a sourcing response into MortgageQuote objects. The response is a client object holding
' mortgage products, plus an array of document containers. CreateProducts walks each product and
' maps its lender, rate, repayment, fee, feature and property fields, then copies address data
' from the supplied MortgageSourcingInfo. When the product's document reference parses as a
' number, it calls GetDocumentsForQuote, which writes matching files to a temporary folder and
' attaches them through AddDocument. Finished quotes are appended to a list read through
' QuoteInformation; nothing here clears it, so quotes build up across calls.
Imports crmDBA

Imports crmLinks.MBIntegration
Imports <xmlns:ns="https://webservices.galnorix.com">
Imports System.IO

Imports crmLinks.BrokerMortgageIntegration


Namespace BrokerApplication
<Serializable()> _
Friend NotInheritable Class ProcessResults

    ''' <summary>
    ''' Holds every quote built by CreateProducts; the property hands out this same list, so a
    ''' caller that changes it changes the stored quotes.
    ''' </summary>
    Private _QuoteInformation As New List(Of MortgageQuote)
    ReadOnly Property QuoteInformation() As List(Of MortgageQuote)
        Get
            Return _QuoteInformation
        End Get
    End Property


    ''' <summary>
    ''' Returns True whenever it completes. A Nothing Products collection adds no quotes. An
    ''' exception while mapping a product stops the loop and propagates, and quotes added before it
    ''' stay in the list. MortgageDetails supplies the property and address data and the previous
    ''' repayment method.
    ''' </summary>
    Public Function CreateProducts(ByVal BrokerClient As mbClientObject, ByVal BrokerDocuments() As mbDocumentContainer, ByRef MortgageDetails As MortgageSourcingInfo, ByRef ErrorMessage As String) As Boolean

        'Save the client object for support purposes
        crmDBA.DataAccess.SaveClass(Path.GetTempPath & "\" & "mbClientObject.xml", BrokerClient)
        ' Both snapshots use fixed names in the temp path, so each call overwrites the previous
        ' ones.
        crmDBA.DataAccess.SaveClass(Path.GetTempPath & "\" & "mbDocumentContainer.xml", BrokerDocuments)

        'Check if this an none empty response document for Nothing for the Key.
        If Not BrokerClient.Products Is Nothing Then

            'Loop through all the products and store the best of each lender
            For Each Product As mbMortgageProduct In BrokerClient.Products.MortgageProducts

                Dim MortgageQuote As New MortgageQuote

                MortgageQuote.Type = "Mortgage"


                'Lender
                Dim TakeNumOfChars As Integer = 50
                ' Caps the stored lender name at 50 characters so Substring stays inside the
                ' string: a 62-character name keeps its first 50, and a 30-character name is kept
                ' whole.
                If Product.Illustration.LenderName.Length < 50 Then TakeNumOfChars = Product.Illustration.LenderName.Length
                MortgageQuote.Lender = Product.Illustration.LenderName.Substring(0, TakeNumOfChars)
                MortgageQuote.SourcingSystem = eSourcingSystemID.MBL

                Dim temp As Integer
                ' A lender number that is not a valid integer leaves ProviderID unchanged instead
                ' of failing.
                If Integer.TryParse(Product.Illustration.MBLLenderNumber, temp) Then
                    MortgageQuote.ProviderID = temp
                End If
                'Check if it has a rate and then populate in the quote object.
                If Not Product.Illustration.RatesAndPayments Is Nothing AndAlso Product.Illustration.RatesAndPayments.Length > 0 Then

                    'Get the rate details
                    Dim RateAndPayment As mbIllustrationRateAndPayment = Product.Illustration.RatesAndPayments(0)

                    'Determine the rate type and have to map this GalnoRix text to the quote text. 

                    Select Case RateAndPayment.RateType
                        Case mbEnum_IllustrationRateType.FIXED : MortgageQuote.RateType = "Fixed"
                        Case mbEnum_IllustrationRateType.TRACKER_BBR, mbEnum_IllustrationRateType.TRACKER_CURRENCY, mbEnum_IllustrationRateType.TRACKER_OTHER ' I assume these all map to "Tracker"
                            MortgageQuote.RateType = "Tracker"
                        ' Variable rates are split by text: a description containing "dis" in any
                        ' case, such as "2 Year Discount", becomes Discount, and anything else
                        ' becomes Variable. Rate types not listed in this Select leave RateType at
                        ' its default.
                        Case mbEnum_IllustrationRateType.VARIABLE
                            'Need to find out from the description if it is a Discount Rate
                            If Product.Illustration.ProductDescription.ToLower.IndexOf("dis") > -1 Then
                                MortgageQuote.RateType = "Discount"
                            Else
                                MortgageQuote.RateType = "Variable"
                            End If
                        Case mbEnum_IllustrationRateType.TRACKER_LIBOR
                            MortgageQuote.RateType = "Libor"
                    End Select

                    ' Only the first rate-and-payment entry is used; later rate periods are
                    ' ignored.
                    MortgageQuote.Rate = RateAndPayment.EffectiveRate
                    If RateAndPayment.RatePeriodEndDate.HasValue Then
                        MortgageQuote.RateEnd = RateAndPayment.RatePeriodEndDate.Value
                    End If

                    ' The initial cost is the first period's payment rounded to two places.
                    MortgageQuote.InitialCost = Math.Round(Product.Illustration.RatesAndPayments(0).PaymentValue, 2)

                End If

                MortgageQuote.Loan_Amount = Product.Illustration.LoanAmount
                MortgageQuote.Term = Product.Illustration.Term
                ' LTV comes from the client's filter, not the product, so every quote in one
                ' response shares it. Math.Round on a Decimal rounds halves to even, so 75.125
                ' becomes 75.12.
                MortgageQuote.LTV = Math.Round(Convert.ToDecimal(BrokerClient.Filter.ProductFilter.LTV), 2)
                MortgageQuote.ERC = Product.Illustration.Financials.ERCDetails.BasisOfCharge

                'RepaymentVehicle
                Select Case Product.Illustration.RepaymentBasis
                    ' Interest-only with a repayment vehicle is treated as part and part; with no
                    ' vehicle it stays interest only.
                    Case mbEnum_RepaymentBasis.INTEREST_ONLY
                        If Product.Illustration.RepaymentVehicle = mbEnum_RepaymentVehicle.NONE Then
                            MortgageQuote.Repayment_Method = MortgageTypes.RepaymentMethods.Interest_Only
                        Else
                            MortgageQuote.Repayment_Method = MortgageTypes.RepaymentMethods.Part_and_Part
                        End If
                    Case mbEnum_RepaymentBasis.REPAYMENT
                        MortgageQuote.Repayment_Method = MortgageTypes.RepaymentMethods.Repayment
                    Case mbEnum_RepaymentBasis.SPLIT
                        MortgageQuote.Repayment_Method = MortgageTypes.RepaymentMethods.Part_and_Part
                        ' For split loans, the interest-only portion comes from the product's own
                        ' filter.
                        MortgageQuote.InterestOnly_Amount = Product.ProductFilter.SplitLoanInterestOnlyAmount
                    ' With no basis, the quote inherits part and part only when the sourcing
                    ' details already had it; otherwise Repayment_Method keeps its default.
                    Case mbEnum_RepaymentBasis.NONE
                        'If None and is part and part previously, make is part and part
                        If MortgageDetails.Repayment_Method = MortgageTypes.RepaymentMethods.Part_and_Part Then MortgageQuote.Repayment_Method = MortgageTypes.RepaymentMethods.Part_and_Part
                End Select


                ' The ERC end date is taken from the first charge only, and only when that charge
                ' carries a date.
                If Not Product.Illustration.Financials.ERCDetails.ERCs Is Nothing AndAlso Product.Illustration.Financials.ERCDetails.ERCs.Length > 0 Then
                    If Product.Illustration.Financials.ERCDetails.ERCs(0).EndDate.HasValue Then
                        MortgageQuote.ERC_EndDate = Product.Illustration.Financials.ERCDetails.ERCs(0).EndDate.Value
                    End If
                End If

                'Desciption
                MortgageQuote.Description = Product.Illustration.IllustrationType.ToString & " " & Product.Illustration.LenderName & " " & Product.Illustration.ProductDescription
                MortgageQuote.Cashback = Math.Round(Product.Illustration.Financials.Cashback, 2)

                ' Buy-to-let products are judged by their filter IDs; every other product is
                ' recorded as regulated.
                If Product.ProductFilter.BuyToLet Then
                    MortgageQuote.Regulated = IsProductRegulated(Product.ProductFilter.ProductAttributes.BTLFilters)
                Else
                    MortgageQuote.Regulated = "Yes"
                End If

                If Not Product.Illustration.Financials.Fees Is Nothing Then
                    For Each Fee As mbIllustrationFee In Product.Illustration.Financials.Fees
                        ' Only the first broker-type fee is kept; Exit For skips any later ones.
                        If Fee.IllustrationFeeType = mbEnum_IllustrationFeeType.BROKER Then
                            MortgageQuote.BrokerFee = Math.Round(Fee.Amount, 2)
                            Exit For
                        End If
                    Next
                End If

                'Flexible
                If Product.Illustration.ProductFeatures.ToLower.IndexOf("fle") > -1 Then MortgageQuote.Flexible = True

                ' The three listed buyer types count as a purchase; every other purchase type,
                ' unset ones included, becomes a remortgage.
                Select Case Product.Illustration.PurchaseType
                    Case mbEnum_PurchaseType.HOME_MOVER, mbEnum_PurchaseType.RIGHT_TO_BUY, mbEnum_PurchaseType.FIRST_TIME_BUYER
                        MortgageQuote.Basis = "Purchase"
                    Case Else
                        MortgageQuote.Basis = "Remortgage"
                End Select


                MortgageQuote.ProcFee = Math.Round(Product.Illustration.Financials.ProcFee.Total, 2)

                MortgageQuote.isBuyToLet = Product.ProductFilter.BuyToLet
                'GalnoRix does not compare Portable or Offset.



                If Product.Illustration.ProductFeatures.ToLower.IndexOf("port") > -1 Then
                    ' Portable is derived from text: a features string containing "port" in any
                    ' case gives Yes, and anything else gives No.
                    MortgageQuote.Portable = "Yes"
                Else
                    MortgageQuote.Portable = "No"

                End If

                'Valuation
                MortgageQuote.Valuation = Product.Illustration.PropertyPrice
                ' Property and address details come from the caller's sourcing info, not from the
                ' product.
                MortgageQuote.PropertyType = MortgageDetails.PropertyType

                MortgageQuote.Address_Line1 = MortgageDetails.Address_Line1
                MortgageQuote.Address_Line2 = MortgageDetails.Address_Line2
                MortgageQuote.Address_Line3 = MortgageDetails.Address_Line3
                MortgageQuote.Address_Line4 = MortgageDetails.Address_Line4
                MortgageQuote.Address_PostCode = MortgageDetails.Address_PostCode
                MortgageQuote.YearHouseBuilt = MortgageDetails.YearHouseBuilt
                MortgageQuote.NumberOfBedrooms = MortgageDetails.NumberOfBedrooms

                'Add the documents
                Dim DocumentID As Long
                ' Documents are looked up only when the reference is a whole number that fits in a
                ' Long; otherwise the quote carries no documents.
                If Long.TryParse(Product.Illustration.DocumentReference, DocumentID) Then
                    'Extract documents if there is any. Only the merge.xml, schemes.xml and illustration.pdf documents are extracted.
                    GetDocumentsForQuote(BrokerDocuments, DocumentID, Product, MortgageQuote)
                End If

                'Add product to the response
                RemoveFile(FileLocations.ConfigFilePath & "merge.xml")
                ' Runs for every product, whether or not documents were found, so a merge.xml
                ' written for one product is not left in the config folder when the next product
                ' is processed.
                RemoveFile(FileLocations.ConfigFilePath & "schemes.xml")

                _QuoteInformation.Add(MortgageQuote)

            Next
        End If

        Return True

    End Function

    ''' <summary>
    ''' Deletion errors are shown in a message box instead of being thrown, so a locked file does
    ''' not stop quote processing.
    ''' </summary>
    Private Sub RemoveFile(ByVal path As String)
        If System.IO.File.Exists(path) Then
            Try
                System.IO.File.Delete(path)
            Catch ex As Exception
                DataAccess.MsgBox(ex.ToString, MsgBoxStyle.Information, "The Key")
            End Try
            
        End If
    End Sub


    ''' <summary>
    ''' Get all the documents from the GalnoRix container 
    ''' </summary>
    ''' <param name="BrokerDocuments">All the documents returned by GalnoRix</param>
    ''' <param name="documentId">The document ID that needs to be linked to the quote</param>
    ''' <param name="BrokerQuote">The Broker Illustration Quote object</param>
    ''' <param name="QuoteToAddToKey">The Key Quote object</param>
    ''' <remarks></remarks>
    Private Sub GetDocumentsForQuote(ByVal BrokerDocuments() As mbDocumentContainer, ByVal documentId As Long, ByVal BrokerQuote As mbMortgageProduct, ByVal QuoteToAddToKey As MortgageQuote)
        ' Only the first container whose DocumentID equals documentId is processed. Its files are
        ' matched by name case-insensitively, so "Illustration.PDF" is handled like
        ' "illustration.pdf".
        Dim TempFile As String

        'Loop through the container and extract the relevant documents
        For Each Document As mbDocumentContainer In BrokerDocuments
            'Create a temporary folder
            Dim TempFolder As String = CreateDirectory()

            If Document.DocumentID = documentId Then
                For Each fileItem As mbFile In Document.FileList
                    TempFile = TempFolder & fileItem.FileName
                    Select Case fileItem.FileName.ToLower
                        Case "merge.xml"
                            'Copy to config folder for importing of the quote in GalnoRix XMLConnect tool
                            Dim MergeContents(fileItem.FileData.Length - 2) As Byte
                            ' The array's upper bound is Length - 2, so every byte except the last
                            ' is written: a 100-byte file yields 99 bytes.
                            Array.Copy(fileItem.FileData, MergeContents, fileItem.FileData.Length - 1)
                            ' merge.xml goes to the config folder rather than the temp folder, and
                            ' CreateProducts deletes it from there after this method returns.
                            System.IO.File.WriteAllBytes(FileLocations.ConfigFilePath & fileItem.FileName, MergeContents)

                        Case "illustration.pdf"
                            'Add file to quote
                            System.IO.File.WriteAllBytes(TempFile, fileItem.FileData)
                            ' The PDF is attached with a description built from the lender name
                            ' and product description.
                            AddDocument(QuoteToAddToKey, TempFile, "KFI " & BrokerQuote.Illustration.LenderName & " " & BrokerQuote.Illustration.ProductDescription)
                        Case "schemes.xml"
                            'Add file to quote
                            Dim XMLContents(fileItem.FileData.Length - 2) As Byte
                            ' Uses the same trailing-byte trim as merge.xml. The trimmed file is
                            ' written into the temp folder, which is then passed to
                            ' CreateSchemesHtmlDocument.
                            Array.Copy(fileItem.FileData, XMLContents, fileItem.FileData.Length - 1)
                            System.IO.File.WriteAllBytes(TempFile, XMLContents)
                            Common.CreateSchemesHtmlDocument(QuoteToAddToKey, TempFolder, FileLocations.ConfigFilePath)
                        Case "schedule.pdf"
                            'Add file to quote
                            System.IO.File.WriteAllBytes(TempFile, fileItem.FileData)
                            AddDocument(QuoteToAddToKey, TempFile, "Payment Schedule")
                        Case "filters.pdf"
                            'Add file to quote
                            System.IO.File.WriteAllBytes(TempFile, fileItem.FileData)
                            AddDocument(QuoteToAddToKey, TempFile, "Product Selection Report")
                        ' Unrecognised files are never written; this branch only removes a file of
                        ' the same name already in the temp folder.
                        Case Else
                            'Default clear down. Only handled files are left in the temp folder. The others are deleted
                            If System.IO.File.Exists(TempFile) Then System.IO.File.Delete(TempFile)
                    End Select

                Next
                Exit For 'We have found the one, so no need to keep on looping
            End If
        Next

    End Sub

    ''' <summary>
    ''' Wraps an already-written temp file as a Document on the quote, keeping its path rather than
    ''' its bytes; a Nothing description is stored as an empty string.
    ''' </summary>
    Private Shared Sub AddDocument(ByVal NewQuote As MortgageQuote, ByVal TempFile As String, ByVal Description As String)
        Dim QuoteExtension As New Document

        If Not Description Is Nothing Then
            QuoteExtension.Description = Description
        Else
            QuoteExtension.Description = String.Empty
        End If
        QuoteExtension.KeepFile = False
        QuoteExtension.SystemFile = False
        QuoteExtension.LocalFileLocation = TempFile
        NewQuote.Documents.Add(QuoteExtension)
    End Sub

    Private Shared Function CreateDirectory() As String
        ' A GUID with its dashes removed gives a 32-character folder name under the temp folder,
        ' so each call gets its own folder.
        Dim TempFolderName As String = DataAccess.getTempFolder & Guid.NewGuid().ToString.Replace("-", "")
        System.IO.Directory.CreateDirectory(TempFolderName)
        ' The trailing backslash lets callers append a file name directly, as GetDocumentsForQuote
        ' does.
        CreateDirectory = TempFolderName & "\"
    End Function

    ''' <summary>
    ''' Returns "Yes" when any filter ID equals 2 and "No" otherwise, including for an empty ID
    ''' list. The loop keeps going after a match, which does not change the result.
    ''' </summary>
    Private Shared Function IsProductRegulated(ByVal filter As mbDynamicFilters) As String
        IsProductRegulated = "No"
        For Each FilterId As Integer In filter.Ids
            'ID 2 is regulated
            If FilterId = 2 Then IsProductRegulated = "Yes"
        Next
    End Function
End Class

End Namespace
