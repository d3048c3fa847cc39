' Stand-in for the Elmelia home-insurance quote service that the Elmelia plug-in (017) posts to (its
' setting ElmeliaUrl, a path under /Elmelia/). A <quote> request (the applicants and the property's
' address) is priced as buildings and contents cover and kept under a new quote number, which the
' quote carries as its Reference and as ApplicationData.QuoteRef (what the program keeps on the case
' and sends back for a Review); an <enquiry> for a quote number answers with that quote again. The
' answer is the plug-in's own IntergrationReturnedData as XML; an enquiry for an unknown quote
' answers with no quotes.
Imports System.Net
Imports System.Xml
Imports GalnoRix.Intergration

Public Class ElmeliaService
    Private m_Quotes As New Dictionary(Of String, InsuranceQuote)(StringComparer.OrdinalIgnoreCase)
    Private m_QuoteNumbers As Integer = 5000

    Public Sub Handle(ByVal context As HttpListenerContext)
        Dim request As New XmlDocument
        Dim answer As New IntergrationReturnedData
        Try
            request.LoadXml(Main.ReadBody(context.Request))
        Catch ex As XmlException
            Main.SendText(context, 400, "text/plain", "The request is not XML: " & ex.Message)
            Return
        End Try
        SyncLock m_Quotes
            Dim found As InsuranceQuote = Nothing
            If request.DocumentElement.Name = "enquiry" Then
                If m_Quotes.TryGetValue(ExchangeService.NodeText(request, "/enquiry/quote_number"), found) Then answer.InsuranceQuotes.Add(found)
            ElseIf request.DocumentElement.Name = "quote" Then
                found = Price(request)
                m_Quotes(found.Reference) = found
                answer.InsuranceQuotes.Add(found)
            Else
                Main.SendText(context, 400, "text/plain", "Unknown request " & request.DocumentElement.Name)
                Return
            End If
        End SyncLock
        Using writer As New IO.StringWriter
            Call New Serialization.XmlSerializer(GetType(IntergrationReturnedData)).Serialize(writer, answer)
            Main.SendText(context, 200, "text/xml", writer.ToString)
        End Using
    End Sub

    ''' <summary>
    ''' Monthly buildings and contents premiums: more in a London postcode area, more for applicants
    ''' under 25 (the youngest counts), contents more for a joint application.
    ''' </summary>
    Private Function Price(ByVal request As XmlDocument) As InsuranceQuote
        Dim postcode As String = ExchangeService.NodeText(request, "/quote/address/postcode").ToUpperInvariant
        Dim area As String = Text.RegularExpressions.Regex.Match(postcode, "^[A-Z]+").Value
        Dim areaFactor As Decimal = If(Array.IndexOf(New String() {"E", "EC", "N", "NW", "SE", "SW", "W", "WC"}, area) >= 0, 1.4D, 1D)
        Dim youngest As Integer = 200
        For Each born As XmlNode In request.SelectNodes("/quote/customer/date_of_birth")
            Dim birth As Date
            If Date.TryParse(born.InnerText, birth) Then youngest = Math.Min(youngest, CInt(Math.Floor((Today - birth).TotalDays / 365.25)))
        Next
        Dim ageFactor As Decimal = If(youngest < 25, 1.3D, If(youngest >= 50 AndAlso youngest < 200, 0.9D, 1D))
        Dim joint As Boolean = ExchangeService.NodeText(request, "/quote/joint_application") = "Y"

        Dim quote As New InsuranceQuote
        quote.Reference = "ELM" & Threading.Interlocked.Increment(m_QuoteNumbers)
        quote.Provider = "Elmelia"
        quote.ProductName = "Home Buildings and Contents"
        quote.ProductType = eIntegrationType.Home
        quote.PremiumFrequency = eInsuranceQuotePremiumFrequency.Monthly
        quote.BuildingsContentsQuote = New BuildingsContentsDetail With {.BuildingsCover = True, .ContentsCover = True, .BuildingsVoluntaryExcess = 100}
        quote.Premium = Math.Round(14.5D * areaFactor * ageFactor + 7.2D * areaFactor * ageFactor * If(joint, 1.1D, 1D), 2)
        quote.ApplicationData = New ApplicationData With {.QuoteRef = quote.Reference}
        quote.Notes = String.Format("Quote {0} for {1}, {2}", quote.Reference, ExchangeService.NodeText(request, "/quote/address/line1"), postcode)
        Return quote
    End Function

End Class
