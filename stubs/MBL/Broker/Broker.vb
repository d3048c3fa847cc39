' Stand-in for MBL's mortgage broker program (res\MBBRO67.exe, named in res\BROVERS.txt), which the
' link starts in res\ and waits for. No window is shown: it reads the application the link handed
' over (mblApps: first applicant, loan, value, term, repayment method), prices a few products by
' the repayment formula and files each quote in the archive folder (archive\ beside res\) as the
' archiver keeps a document: <key>.zip holding the quote (merge.xml, root MERGE.TMP) and its KFI
' (mcri_ils.pdf), beside its record <key>.xml. The folder is kept in the toolbox's settings
' (MBL-Toolbox, Archive, Folder), where the archiver (stubs/ComPrograms' clsMBarcAPI) finds it.
Imports System.Globalization
Imports System.IO
Imports System.Text

Module Broker

    ''' <summary>
    ''' The products on offer: lender, lender number, product, loan type, rate in per cent for loans
    ''' up to 60% of the value, arrangement fee, years the initial rate and its early repayment
    ''' charge (1% of the loan a year) last.
    ''' </summary>
    Private ReadOnly Products As Object()() = {
        New Object() {"Northgate Building Society", 1201, "2 year fixed rate", "fixed", 4.19D, 999D, 2},
        New Object() {"Harbour Bank", 1344, "Lifetime tracker", "tracker", 4.64D, 0D, 0},
        New Object() {"Fenwick Mutual", 1410, "3 year discounted variable rate", "discount", 4.39D, 495D, 3}}

    Sub Main()
        LoadLibrariesBeside()
        Price()
    End Sub

    <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)>
    Private Sub Price()
        Dim application As New mblAppsTmp.mblApps
        If Not application.OpenFile() Then Return
        Dim loan As Decimal = CDec(Val(application.GetEntry(32)))
        Dim value As Decimal = CDec(Val(application.GetEntry(34)))
        Dim years As Integer = CInt(Val(application.GetEntry(31)))
        If loan <= 0 OrElse value <= 0 OrElse years <= 0 OrElse loan > value * 0.95D Then Return
        ' The part paid by interest only: all of it (method 1), entry 471 when part and part (5).
        Dim interestOnly As Decimal = 0
        Select Case CInt(Val(application.GetEntry(43)))
            Case 1 : interestOnly = loan
            Case 5 : interestOnly = Math.Min(loan, CDec(Val(application.GetEntry(471))))
        End Select
        Dim ltv As Decimal = Math.Round(loan * 100 / value, 1)
        ' 0.35% more for each band the loan passes: 60%, 75%, 85% and 90% of the value.
        Dim loading As Decimal = 0.35D * {60, 75, 85, 90}.Count(Function(band) ltv > band)

        Dim archive As String = Path.GetFullPath(Path.Combine(Folder(), "..", "archive"))
        Directory.CreateDirectory(archive)
        SaveSetting("MBL-Toolbox", "Archive", "Folder", archive)
        Dim applicant As String = application.GetEntry(5) & " " & application.GetEntry(4)
        For Each product As Object() In Products
            Dim rate As Decimal = CDec(product(4)) + loading
            Dim monthly As Decimal = Payment(loan - interestOnly, rate, years) + Math.Round(interestOnly * rate / 1200, 2)
            Dim total As Decimal = monthly * years * 12 + CDec(product(5)) + interestOnly
            Dim quote As New Dictionary(Of String, String) From {
                {"TotalBorrowing", loan.ToString("0")}, {"Repaymentbasis", If(interestOnly = 0, "Repayment", If(interestOnly = loan, "Interest only", "Part and part"))},
                {"Loantype", CStr(product(3))}, {"InitialRate", rate.ToString("0.00")}, {"ERCMax", (loan * CInt(product(6)) / 100).ToString("0")},
                {"Applicant1", applicant}, {"Lender", CStr(product(0))}, {"LenderNo", CStr(product(1))}, {"Description", CStr(product(2))},
                {"Advance", loan.ToString("0")}, {"LTV", ltv.ToString("0.0")}, {"Term", years.ToString}, {"InitialPayment", monthly.ToString("0.00")},
                {"Arrangementfee", CDec(product(5)).ToString("0")},
                {"Notes1", rate.ToString("0.00") & "% " & product(3) & If(CInt(product(6)) > 0, " for " & product(6) & " years", " for the term")},
                {"Notes2", "Total amount payable £" & total.ToString("#,##0.00")}}
            FileQuote(archive, applicant, CInt(Val(application.GetEntry(1))), quote)
        Next
    End Sub

    ''' <summary>
    ''' The monthly payment that repays the loan with interest over the term.
    ''' </summary>
    Private Function Payment(ByVal loan As Decimal, ByVal rate As Decimal, ByVal years As Integer) As Decimal
        If loan <= 0 Then Return 0
        Dim monthlyRate As Double = rate / 1200
        Return CDec(Math.Round(loan * monthlyRate / (1 - Math.Pow(1 + monthlyRate, -years * 12)), 2))
    End Function

    ''' <summary>
    ''' Files the quote: its zip (merge.xml and the KFI) and then the record the archiver searches.
    ''' </summary>
    Private Sub FileQuote(ByVal folder As String, ByVal applicant As String, ByVal clientId As Integer, ByVal quote As Dictionary(Of String, String))
        Dim key As String = Guid.NewGuid.ToString("N")
        Dim merge As New Xml.XmlDocument
        merge.AppendChild(merge.CreateElement("MERGE.TMP"))
        Dim kfi As New List(Of String) From {"Key Facts Illustration", ""}
        For Each field As KeyValuePair(Of String, String) In quote
            merge.DocumentElement.AppendChild(merge.CreateElement(field.Key)).InnerText = field.Value
            kfi.Add(field.Key & ": " & field.Value)
        Next
        Using zip As New Ionic.Zip.ZipFile
            zip.AddEntry("merge.xml", Encoding.UTF8.GetBytes(merge.OuterXml))
            zip.AddEntry("mcri_ils.pdf", Pdf(kfi))
            zip.Save(Path.Combine(folder, key & ".zip"))
        End Using
        Dim record As New Xml.XmlDocument
        Dim document As Xml.XmlElement = CType(record.AppendChild(record.CreateElement("DOCUMENT")), Xml.XmlElement)
        document.SetAttribute("ArchiverKey", key)
        document.SetAttribute("DocumentType", "KFI")
        document.SetAttribute("DocumentDate", Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture))
        document.SetAttribute("firstapplicant", applicant)
        document.SetAttribute("clientid", clientId.ToString)
        record.Save(Path.Combine(folder, key & ".xml"))
    End Sub

End Module
