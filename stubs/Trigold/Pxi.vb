' Stand-in for pxi.exe, the program of Trigold's Prospector mortgage sourcing that crmLinks'
' TrigoldApplication.Integration starts from Prospector's program folder (HKLM\SOFTWARE\Trigold\Prospector
' ProgramFilesPath); Prospector itself is not in this repository. It reads PXIOpts.xml in Prospector's data
' folder (ProgramDataPath) and the client file it names (Config\IntegrationTrigold.xslt's output), prices a
' few products from the loan, valuation and term there (the monthly payment by the repayment formula), writes
' a KFI per product and the list of the products, then <data>\<Integration ID>\quotes.xml in one write, and
' ends. The adviser's part in Prospector (searching, choosing) is not rebuilt: every product priced returns.
Imports System.Globalization
Imports System.IO
Imports System.Xml
Imports Microsoft.Win32

Module Pxi

    ' Lender, product, type (F fixed, D discount, T tracker), years of the initial rate, rate up to 75% LTV.
    Private ReadOnly Products As Object()() = {
        New Object() {"Northgate Building Society", "2 Year Fixed", "F", 2, 4.19},
        New Object() {"Harbour Bank", "5 Year Fixed", "F", 5, 4.49},
        New Object() {"Meadow Mutual", "2 Year Discount", "D", 2, 4.79}}

    Function Main() As Integer
        Dim inv As CultureInfo = CultureInfo.InvariantCulture
        Dim data As String = CStr(Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Trigold\Prospector", "ProgramDataPath", ""))
        Dim options As New XmlDocument
        options.Load(Path.Combine(data, "PXIOpts.xml"))
        Dim integration As XmlElement = CType(options.SelectSingleNode("/PXIOptions/Integration"), XmlElement)
        Dim client As New XmlDocument
        client.Load(integration.GetAttribute("FilePath"))
        Dim loan As Double = Number(client, "Loan_Amount"), value As Double = Number(client, "Valuation")
        Dim years As Integer = CInt(Number(client, "Term"))
        ' Above 75% of the value each rate is 0.5% higher, above 85% 1% higher (no value: the highest).
        Dim loading As Double = If(value > 0 AndAlso loan <= value * 0.75, 0, If(value > 0 AndAlso loan <= value * 0.85, 0.5, 1))
        Dim folder As String = Path.Combine(data, integration.GetAttribute("ID"))

        Dim quotes As New XmlDocument
        quotes.AppendChild(quotes.CreateElement("QUOTES"))
        Dim list As String = Path.Combine(folder, "products.txt")
        Dim listText As New Text.StringBuilder("Products sourced for a loan of " & loan.ToString("N0", inv) & " over " & years & " years" & vbCrLf)
        For i As Integer = 0 To If(loan > 0 AndAlso years > 0, Products.Length - 1, -1)
            Dim p As Object() = Products(i)
            Dim rate As Double = CDbl(p(4)) + loading
            Dim months As Integer = years * 12
            Dim payment As Double = Math.Round(loan * rate / 1200 / (1 - Math.Pow(1 + rate / 1200, -months)), 2)
            Dim ends As String = Date.Today.AddYears(CInt(p(3))).ToString("yyyy-MM-dd", inv)
            Dim kfi As String = Path.Combine(folder, "KFI" & (i + 1) & ".txt")
            File.WriteAllText(kfi, String.Join(vbCrLf, "Key Facts Illustration", p(0) & " " & p(1),
                "Loan " & loan.ToString("N0", inv) & " over " & years & " years, repayment",
                "Initial rate " & rate.ToString("0.00", inv) & "% until " & ends & ", monthly payment " & payment.ToString("N2", inv),
                "Total amount repayable " & (payment * months).ToString("N2", inv)))
            listText.AppendLine(p(0) & ", " & p(1) & ": " & rate.ToString("0.00", inv) & "%, " & payment.ToString("N2", inv) & " a month")

            Dim ill As XmlElement = CType(quotes.DocumentElement.AppendChild(quotes.CreateElement("ILLUSTRATION")), XmlElement)
            For Each a As String() In {({"KFIID", CStr(i + 1)}), ({"PROVIDER", CStr(p(0))}), ({"PRODUCTNAME", CStr(p(1))}),
                                       ({"PRODUCTTYPE", CStr(p(2))}), ({"AMOUNTOFLOAN", CLng(loan).ToString(inv)}), ({"TERM", CStr(years)}),
                                       ({"CASHBACKAMOUNT", "0"}), ({"FLEXIBLEMORTGAGE", "false"}), ({"PORTABILITY", "TRUE"}),
                                       ({"REDEMPTIONDATE", ends}), ({"PROCFEESTEXT", ChrW(163) & "350 paid by the lender"}),
                                       ({"FILENAME", kfi}), ({"PRODUCTLISTFILENAME", list})}
                ill.SetAttribute(a(0), a(1))
            Next
            Dim r As XmlElement = CType(ill.AppendChild(quotes.CreateElement("RATES")).AppendChild(quotes.CreateElement("RATE")), XmlElement)
            r.SetAttribute("PAYMENT", payment.ToString("0.00", inv))
            r.SetAttribute("PERCENT", rate.ToString("0.00", inv))
            r.SetAttribute("EXPIRYDATE", ends)
        Next
        File.WriteAllText(list, listText.ToString)
        File.WriteAllText(Path.Combine(folder, "quotes.xml"), quotes.OuterXml)
        Return 0
    End Function

    ''' <summary>
    ''' The client file's mortgage sourcing details (MortgageInfo, in the data set's namespace), 0 when absent.
    ''' </summary>
    Private Function Number(ByVal client As XmlDocument, ByVal name As String) As Double
        Dim node As XmlNode = client.SelectSingleNode("//*[local-name()='MortgageInfo']/*[local-name()='" & name & "']")
        Return If(node Is Nothing, 0, Double.Parse(node.InnerText, CultureInfo.InvariantCulture))
    End Function

End Module
