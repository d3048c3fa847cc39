' Stand-in for the INERTIA home-insurance quoting programs that the Inertia plug-in (010) starts; the
' programs themselves are not in this repository. One console program, named by the file it runs as:
'   INERTIAWrapper.exe "<i2.xml>|false|TEST"   quotes the case in the interface file (buildings and
'       contents from the property, mortgage payment cover from the monthly payment) and writes it,
'       with the quotes, to clientinfoout.xml in the temp folder; the quotes are kept by ClientGUID.
'   PSL.ThirdParty.ClientDocuments.exe "<inertia.xml>"   writes the quote summary of that ClientGUID
'       as a document and lists it, dated today, in inertiaDocs.xml in the temp folder.
' The files are the plug-in's QuotationInformation as XML. Nothing is shown: the adviser's part in
' INERTIA is not rebuilt. The program needs no library beside it (the plug-in starts it by a path
' joined with "\").
Imports System.IO
Imports System.Xml

Module Main

    Private ReadOnly Store As String = Path.Combine(Path.GetTempPath, "INERTIA")

    Function Main(ByVal args As String()) As Integer
        Dim name As String = Path.GetFileNameWithoutExtension(Reflection.Assembly.GetEntryAssembly.Location)
        If args.Length <> 1 Then
            Console.Error.WriteLine("usage: INERTIAWrapper.exe ""<file>|false|TEST"" | PSL.ThirdParty.ClientDocuments.exe <file>")
            Return 2
        End If
        Directory.CreateDirectory(Store)
        If name.Equals("PSL.ThirdParty.ClientDocuments", StringComparison.OrdinalIgnoreCase) Then Return WriteDocuments(args(0).Trim(""""c))
        Return Quote(args(0).Trim(""""c).Split("|"c)(0))
    End Function

    ''' <summary>
    ''' The interface file is the plug-in's QuotationInformation as XML; its Quotes are replaced.
    ''' </summary>
    Private Function Quote(ByVal interfaceFile As String) As Integer
        Dim info As New XmlDocument
        info.Load(interfaceFile)
        Dim root As XmlElement = info.DocumentElement
        Dim old As XmlNode = root.SelectSingleNode("Quotes")
        If old IsNot Nothing Then root.RemoveChild(old)
        Dim quotes As XmlNode = root.AppendChild(info.CreateElement("Quotes"))
        For Each q As Dictionary(Of String, String) In Price(root)
            Dim element As XmlNode = quotes.AppendChild(info.CreateElement("Quote"))
            For Each field As KeyValuePair(Of String, String) In q
                element.AppendChild(info.CreateElement(field.Key)).InnerText = field.Value
            Next
        Next
        info.Save(Path.Combine(Path.GetTempPath, "clientinfoout.xml"))
        info.Save(Path.Combine(Store, CaseName(Value(root, "ClientGUID")) & ".xml"))
        Return 0
    End Function

    Private Function Value(ByVal node As XmlNode, ByVal xpath As String) As String
        Dim found As XmlNode = node.SelectSingleNode(xpath)
        Return If(found Is Nothing, "", found.InnerText.Trim)
    End Function

    ''' <summary>
    ''' Monthly premiums including 12% insurance premium tax. Buildings and contents grow with the
    ''' bedrooms, buildings cost less for a flat and more for a house built before 1920, and both
    ''' more in a London postcode area; mortgage payment cover costs 4.5% of the payment it covers.
    ''' </summary>
    Private Function Price(ByVal info As XmlNode) As List(Of Dictionary(Of String, String))
        Dim quotes As New List(Of Dictionary(Of String, String))
        Dim bedrooms As Integer = Math.Max(1, CInt(Val(Value(info, "Property/NumberOfBedrooms"))))
        Dim built As Double = Val(Value(info, "Property/YearHouseBuilt"))
        Dim area As String = Text.RegularExpressions.Regex.Match(Value(info, "Property/PostCode").ToUpperInvariant, "^[A-Z]+").Value
        Dim london As Decimal = If(Array.IndexOf(New String() {"E", "EC", "N", "NW", "SE", "SW", "W", "WC"}, area) >= 0, 1.35D, 1D)
        Dim buildings As Decimal = (9D + 1.6D * bedrooms) * If(Value(info, "Property/Type") = "F", 0.6D, 1D) * If(built > 0 AndAlso built < 1920, 1.2D, 1D)
        Dim contents As Decimal = 5D + 1.2D * bedrooms
        For Each insurer As String() In {New String() {"Harbour Home", "H01", "1.00"}, New String() {"Keystone Insurance", "K02", "1.10"}}
            Dim premium As Decimal = Math.Round((buildings + contents) * london * CDec(Val(insurer(2))) * 1.12D, 2)
            quotes.Add(New Dictionary(Of String, String) From {{"Type", "BC"}, {"Insurer", insurer(0)}, {"InsurerCode", insurer(1)},
                {"Product", "Buildings and Contents"}, {"TotalPremium", premium.ToString("0.00")}, {"TotalPremiumLessIPT", (premium / 1.12D).ToString("0.00")},
                {"PremiumFrequency", "Monthly"}, {"BuildingsExcess", "£100"}, {"ContentsExcess", "£100"}})
        Next
        Dim payment As Decimal = CDec(Val(Value(info, "Property/MortgageRepayment")))
        If payment > 0 Then
            quotes.Add(New Dictionary(Of String, String) From {{"Type", "ASU"}, {"Insurer", "Harbour Home"}, {"InsurerCode", "H01"},
                {"Product", "Mortgage Payment Protection"}, {"TotalPremium", Math.Round(payment * 0.045D, 2).ToString("0.00")}, {"PremiumFrequency", "Monthly"},
                {"LevelOfCover", payment.ToString("0.00")}, {"InitialPeriodType", "Excess"}, {"InitialPeriod", "30"}, {"InitialPeriodUnits", "days"},
                {"BenefitDuration", "12"}, {"BenefitDurationUnits", "months"}})
        End If
        Return quotes
    End Function

    Private Function WriteDocuments(ByVal requestFile As String) As Integer
        Dim request As New XmlDocument
        request.Load(requestFile)
        Dim guid As String = CaseName(request.DocumentElement.InnerText)
        Dim lines As New List(Of String) From {"INERTIA quote summary for case " & guid}
        Dim kept As String = Path.Combine(Store, guid & ".xml")
        If File.Exists(kept) Then
            Dim info As New XmlDocument
            info.Load(kept)
            For Each q As XmlNode In info.SelectNodes("/*/Quotes/Quote")
                lines.Add(String.Format("{0} {1}: {2} a month", Value(q, "Insurer"), Value(q, "Product"), Value(q, "TotalPremium")))
            Next
        End If
        Dim summary As String = Path.Combine(Store, guid & " summary.txt")
        File.WriteAllLines(summary, lines)

        Dim docs As New XmlDocument
        Dim document As XmlNode = docs.AppendChild(docs.CreateElement("Documents")).AppendChild(docs.CreateElement("Document"))
        document.AppendChild(docs.CreateElement("Type")).InnerText = "Quote Summary"
        document.AppendChild(docs.CreateElement("Location")).InnerText = summary
        document.AppendChild(docs.CreateElement("DateCreated")).InnerText = Today.ToString("yyyy-MM-dd")
        docs.Save(Path.Combine(Path.GetTempPath, "inertiaDocs.xml"))
        Return 0
    End Function

    Private Function CaseName(ByVal guid As String) As String
        Dim name As String = String.Concat(If(guid, "").Where(Function(c) Char.IsLetterOrDigit(c) OrElse c = "-"c))
        Return If(name = "", "case", name)
    End Function

End Module
