' Reads the XML file written by Trigold into a list of MortgageQuote objects. GetResults waits
' until the file is no longer locked, then loads it. It builds one quote per ILLUSTRATION element,
' starting each from a copy of the supplied sourcing details, and attaches that illustration's
' product list and KFI files. It then checks that each OTHERDOC file exists. Any exception along
' the way is appended to LastError and makes GetResults return False; quotes added before the
' failure stay in MortgageQuotes.
Imports System.Xml
Imports System.Text
Imports System.IO


Namespace TrigoldApplication
<Serializable()> _
Friend NotInheritable Class GetReturnData

    'declare variables at class level that can then be accesed

    Private _xmlQuotesDoc As XmlDocument

    ''' <summary>
    ''' Set by the file checks, replaced by the empty-result message in Readllustrations, and
    ''' appended to by GetResults when an exception escapes.
    ''' </summary>
    Private _LastError As String
    Public ReadOnly Property LastError() As String
        Get
            Return _LastError
        End Get
    End Property

    ''' <summary>
    ''' Never cleared, so a second GetResults call on the same instance adds to the quotes of the
    ''' first.
    ''' </summary>
    Private _MortgageQuotes As New List(Of MortgageQuote)

    ''' <summary>
    ''' returns the mortgage quotes read from the information exported by trigold
    ''' </summary>
    Public ReadOnly Property MortgageQuotes() As List(Of MortgageQuote)
        Get
            Return _MortgageQuotes
        End Get
    End Property


    Public Function GetResults(ByVal QuotesXmlFilePath As String, ByVal MortgageDetails As MortgageSourcingInfo) As Boolean
        Try

            'check file exists
            If FillQuotesXMLDoc(QuotesXmlFilePath) = False Then
                Return False
            End If

            '' read data in values for later use
            Readllustrations(MortgageDetails)

            ' Runs after the quotes are built; it only warns about missing files and adds nothing
            ' to the quotes.
            ReadInOtherDocuments()


        Catch ex As Exception
            _LastError &= " " & ex.Message

            Return False
        End Try

        Return True
    End Function

    Private Function FillQuotesXMLDoc(ByVal QuotesXmlFilePath As String) As Boolean

        If Not IO.File.Exists(QuotesXmlFilePath) Then

            _LastError = "Trigold integration error no data returned " & QuotesXmlFilePath & " file not found"
            crmDBA.DataAccess.LogError("Trigold integration error no data returned " & QuotesXmlFilePath & " file not found")
            Return False

        End If

        ' Allows up to six waits of 300 ms while Retries counts from 5 down to 0, about 1.8
        ' seconds, before one last check decides.
        Dim Retries As Integer = 5

        While (isFileBeingWritenToo(QuotesXmlFilePath) And Retries >= 0)
            System.Threading.Thread.Sleep(300)
            Retries -= 1
        End While


        If isFileBeingWritenToo(QuotesXmlFilePath) Then
            _LastError = "Trigold integration error no data returned "
            crmDBA.DataAccess.LogError("Trigold integration error no data returned ")
            Return False

        End If


        loadXMlDoc(QuotesXmlFilePath)
        Return True


    End Function

    ''' <summary>
    ''' Treats the file as being written if it cannot be opened for reading. An IOException, such as
    ''' a sharing violation, counts as locked. Any other exception is logged and counted as not
    ''' locked, so loading is attempted.
    ''' </summary>
    Private Shared Function isFileBeingWritenToo(ByVal file As String) As Boolean
        Dim hFile As Integer
        Try

            hFile = FreeFile()
            FileOpen(hFile, file, OpenMode.Binary, OpenAccess.Read)
            FileClose(hFile)

            Return False

        Catch ex As System.IO.IOException

            Return True

        Catch ex As Exception

            crmDBA.DataAccess.LogError("Trigold integration error no data returned " & ex.Message & "")
            Return False

        End Try

    End Function

    ''' <summary>
    ''' A failed load is logged and rethrown, so GetResults reports the load error and returns False.
    ''' </summary>
    Private Sub loadXMlDoc(ByVal file As String)

        Try

            _xmlQuotesDoc = New XmlDocument
            ' With no resolver, external DTDs and entities referenced by the file are not fetched
            ' while loading.
            _xmlQuotesDoc.XmlResolver = Nothing

            _xmlQuotesDoc.Load(file)

        Catch ex As Exception
            crmDBA.DataAccess.LogError("Trigold integration error problem reading  " & file & " " & ex.Message)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Each ILLUSTRATION's KFIID attribute must be an integer; a missing or non-numeric one throws
    ''' and stops the run. An empty result is not an exception, so GetResults still returns True
    ''' with LastError set.
    ''' </summary>
    Private Sub Readllustrations(ByRef MortgageDetails As MortgageSourcingInfo)

        'create quote collections
        'For each ILLUSTRATION create a quote

        Dim ill = _xmlQuotesDoc.DocumentElement.SelectNodes("//ILLUSTRATION")

        For Each node As XmlNode In ill

            ReadInIllustration(Convert.ToInt32(node.Attributes.GetNamedItem("KFIID").InnerText), MortgageDetails)

        Next

        If ill.Count = 0 Then
            _LastError = "No illustration found in trigold return data"

        End If

    End Sub
    ''' <summary>
    ''' Every attribute read below without a Nothing check must be present; otherwise a
    ''' NullReferenceException ends GetResults with False.
    ''' </summary>
    Private Sub ReadInIllustration(ByVal SelectedIllustration As Integer, ByRef MortgageDetails As MortgageSourcingInfo)

        'set mortgage details
        Dim ill As XmlNode = _xmlQuotesDoc.DocumentElement.SelectSingleNode("//ILLUSTRATION[@KFIID=" & SelectedIllustration.ToString & "]")

        ''set quote fields


        Dim quote As New MortgageQuote

        ' The quote starts as a copy of the sourcing details, and the attributes below override
        ' them.
        quote.Copy(MortgageDetails)
        With quote

            .Cashback = Convert.ToDouble(ill.Attributes("CASHBACKAMOUNT").Value)
            .Description = ill.Attributes("PRODUCTNAME").Value

            .ERC = ill.Attributes("PRODUCTNAME").Value
            .ERC_EndDate = Convert.ToDateTime(ill.Attributes("REDEMPTIONDATE").Value)

            .Flexible = Convert.ToBoolean(ill.Attributes("FLEXIBLEMORTGAGE").Value)
            .Lender = ill.Attributes("PROVIDER").Value

            If ill.Attributes("IFOLENDERID") IsNot Nothing Then .ProviderID = ill.Attributes("IFOLENDERID").Value

            .Loan_Amount = Convert.ToInt32(ill.Attributes("AMOUNTOFLOAN").Value)

            ' Only the exact strings TRUE and FALSE are mapped; any other value leaves Portable as
            ' copied.
            Select Case ill.Attributes("PORTABILITY").Value

                Case "TRUE"
                    .Portable = "Yes"
                Case "FALSE"
                    .Portable = "No"
            End Select

            ' The fee is parsed only when the text contains character code 163. The pattern takes
            ' a run of digits, commas and periods ending before a space, so "Fee 1,250 payable"
            ' yields "1,250 ", read as 1250 where comma is the thousands separator. A failed parse
            ' is ignored and leaves ProcFee unchanged.
            If ill.Attributes("PROCFEESTEXT").Value.IndexOf(ChrW(163)) <> -1 Then

                Try
                    .ProcFee = Convert.ToDouble(Text.RegularExpressions.Regex.Match(ill.Attributes("PROCFEESTEXT").Value, "[\d,.,\,]+\d{0,2} ").Value)
                Catch
                End Try
            End If

            ' Product types other than F, D and T leave RateType as copied.
            Select Case ill.Attributes("PRODUCTTYPE").Value

                Case "F"
                    .RateType = "Fixed"

                Case "D"
                    .RateType = "Discount"

                Case "T"
                    .RateType = "Tracker"
            End Select


            If .PropertyType = Nothing Then
                .PropertyType = MortgageDetails.PropertyType
            End If

            If .PropertyType = Nothing Then
                .PropertyType = MortgageDetails.PropertyType
            End If

            .Term = Convert.ToInt32(ill.Attributes("TERM").Value)
            .SourcingSystem = eSourcingSystemID.Trigold

            AddDocuments(quote, ill)

        End With


        ' Takes only the first RATE under the illustration's RATES element to fill InitialCost,
        ' Rate and RateEnd.
        ill = _xmlQuotesDoc.DocumentElement.SelectSingleNode("//ILLUSTRATION[@KFIID=" & SelectedIllustration.ToString & "]/RATES/RATE")
        With quote
            .InitialCost = Convert.ToDouble(ill.Attributes("PAYMENT").Value)
            .Rate = Convert.ToDouble(ill.Attributes("PERCENT").Value)

            .RateEnd = Convert.ToDateTime(ill.Attributes("EXPIRYDATE").Value)


        End With

        _MortgageQuotes.Add(quote)

    End Sub

    ''' <summary>
    ''' Missing files are logged and skipped rather than failing the quote; each document is
    ''' described by its kind, provider and product name.
    ''' </summary>
    Private Sub AddDocuments(ByRef Quote As MortgageQuote, ByVal n As XmlNode)


        'add the kfi + product guide
        If IO.File.Exists(n.Attributes("PRODUCTLISTFILENAME").Value) Then
            AddDocument(Quote, n.Attributes("PRODUCTLISTFILENAME").Value, "Product List " & n.Attributes("PROVIDER").Value & " " & n.Attributes("PRODUCTNAME").Value)
        Else
            crmDBA.DataAccess.LogError("The product list document has not been returned by the Trigold application")
        End If

        If IO.File.Exists(n.Attributes("FILENAME").Value) Then
            AddDocument(Quote, n.Attributes("FILENAME").Value, "KFI " & n.Attributes("PROVIDER").Value & " " & n.Attributes("PRODUCTNAME").Value)
        Else
            crmDBA.DataAccess.LogError("The KFI document has not been returned by the Trigold application")
        End If


    End Sub

    Private Shared Sub AddDocument(ByRef Quote As MortgageQuote, ByVal path As String, ByVal Description As String)
        Dim Doc As New Document

        Doc.Description = Description
        Doc.LocalFileLocation = path
        Doc.SystemFile = False
        Doc.KeepFile = False
        Quote.Documents.Add(Doc)


    End Sub

#Region "Read in other Documents"

    ''' <summary>
    ''' An OTHERDOC with an empty FILENAME is skipped, an existing file needs nothing, and a missing
    ''' one raises an information box; none of these files is added to a quote.
    ''' </summary>
    Private Sub ReadInOtherDocuments()

        Dim other = _xmlQuotesDoc.DocumentElement.SelectNodes("//OTHERDOC")

        For Each node As XmlNode In other

            'other documents node are always pdf's

            If node.Attributes.GetNamedItem("FILENAME").Value <> "" Then

                If IO.File.Exists(node.Attributes.GetNamedItem("FILENAME").Value) Then

                Else

                    crmDBA.DataAccess.MsgBox(String.Format("the document {0} {1}from trigold has not been produced", node.Attributes.GetNamedItem("FILENAME").Value, Environment.NewLine), MsgBoxStyle.Information, "The Key")
                End If

            End If

        Next

    End Sub

#End Region

End Class
End Namespace
