' Stand-in for MBL's MTE (IQ2\mbiqu32.exe), the program that fills a lender's form (KFI, AIP or full
' application) from the application the link hands over (mblApps) and sends it to the lender. There
' are no lenders here and no window is shown: it "sends" the form at once and ends, recording the
' mailing in MTE's mailing database (IQ2\Data\mte.xml, installed empty, which ComPrograms' mblMTEData reads) with
' a PDF of what was sent, Data\<MainId>\0000.pdf. Its command line is the link's: -U user -M password,
' -Q the form (else the first of RES\MTELINK's list), -E a mailing to send again, -DI the decision in
' principle a full application carries on, -CR MTE's client number (else the application's, entry 1);
' -TA tracks every mailing instead, and the lender acknowledges each one sent.
Imports System.Globalization
Imports System.IO

Module Mbiqu32

    Private ReadOnly FormTypes As String() = {"AIP", "FAF", "KFI"}

    Function Main(ByVal args As String()) As Integer
        LoadLibrariesBeside()
        Return Run(args)
    End Function

    <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)>
    Private Function Run(ByVal args As String()) As Integer
        ' Each switch with the value after it, when that is not a switch (an empty password).
        Dim switches As String() = {"-U", "-M", "-Q", "-E", "-DI", "-CR", "-TA"}
        Dim options As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For i As Integer = 0 To args.Length - 1
            If switches.Contains(args(i)) Then options(args(i)) = If(i + 1 < args.Length AndAlso Not switches.Contains(args(i + 1)), args(i + 1), "")
        Next

        Dim iq2 As String = Folder()
        Dim database As String = Path.Combine(iq2, "Data", "mte.xml")
        Dim mailings As DataTable = Load(database)

        If options.ContainsKey("-TA") Then
            For Each row As DataRow In mailings.Select("TransmissionStatus = 'Sent'")
                row("TransmissionStatus") = "Delivered"
                row("Description") = FormTypes(CInt(row("AppType")) - 1) & " received by " & CStr(row("LenderName"))
                row("DateTime") = Now
            Next
            mailings.DataSet.WriteXml(database, XmlWriteMode.WriteSchema)
            Return 0
        End If

        Dim application As New mblAppsTmp.mblApps
        If Not application.OpenFile() Then
            Console.Error.WriteLine("MTE: no application was handed over")
            Return 1
        End If
        Dim mailing As DataRow
        If options.ContainsKey("-E") Then
            mailing = mailings.Rows.Cast(Of DataRow).FirstOrDefault(Function(r) CStr(r("MainId")) = options("-E"))
            If mailing Is Nothing Then
                Console.Error.WriteLine("MTE: there is no mailing " & options("-E"))
                Return 1
            End If
        Else
            Dim forms As List(Of String()) = FormList(Path.Combine(iq2, "..", "RES"))
            Dim form As String() = forms.FirstOrDefault(Function(f) Not options.ContainsKey("-Q") OrElse Val(f(0)) = Val(options("-Q")))
            Dim type As String = ""
            Dim known As New mblMTEForms.MTEForms
            For index As Integer = 1 To known.Count
                If form IsNot Nothing AndAlso known(index).ID = Val(form(0)) Then type = known(index).formtype
            Next
            If type = "" Then
                Console.Error.WriteLine("MTE: there is no such form")
                Return 1
            End If
            mailing = mailings.NewRow
            mailing("MainId") = (mailings.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("MainId"))).DefaultIfEmpty(0).Max + 1).ToString
            mailing("ClientId") = CInt(Val(If(options.ContainsKey("-CR"), options("-CR"), application.GetEntry(1))))
            mailing("FormId") = CInt(Val(form(0)))
            mailing("AppType") = Array.IndexOf(FormTypes, type) + 1
            mailing("LenderName") = form(1)
            ' A full application carries on the lender's case of its decision in principle.
            Dim aip As DataRow = mailings.Rows.Cast(Of DataRow).FirstOrDefault(Function(r) options.ContainsKey("-DI") AndAlso CStr(r("MainId")) = options("-DI"))
            mailing("CaseId") = If(aip IsNot Nothing, aip("CaseId"), "MTE" & CStr(mailing("MainId")).PadLeft(6, "0"c))
            mailings.Rows.Add(mailing)
        End If
        Dim typeName As String = FormTypes(CInt(mailing("AppType")) - 1)
        mailing("DateTime") = Now
        mailing("Status") = "Complete"
        mailing("TransmissionStatus") = "Sent"
        mailing("Description") = typeName & " sent to " & CStr(mailing("LenderName"))

        Dim lines As New List(Of String) From {
            typeName & " form " & CInt(mailing("FormId")).ToString("0000") & " to " & CStr(mailing("LenderName")),
            "Lender's reference: " & CStr(mailing("CaseId")),
            "Sent " & CDate(mailing("DateTime")).ToString("dd/MM/yyyy HH:mm", CultureInfo.InvariantCulture) & " by " & If(options.ContainsKey("-U"), options("-U"), "") & " through " & AppName(iq2),
            "",
            "Applicant: " & Join(application, 3, 5, 4) & ", born " & CStr(application.GetEntry(7)),
            "Second applicant: " & Join(application, 12, 14, 13),
            "Address: " & Join(application, 23, 24, 25, 26, 27),
            "Property: " & Join(application, 49, 50, 51, 52, 53),
            "Loan: " & CStr(application.GetEntry(32)) & " on a value of " & CStr(application.GetEntry(34)) & " over " & CStr(application.GetEntry(31)) & " years"}
        Dim documents As String = Path.Combine(iq2, "Data", CStr(mailing("MainId")))
        Directory.CreateDirectory(documents)
        File.WriteAllBytes(Path.Combine(documents, "0000.pdf"), Pdf(lines))
        mailings.DataSet.WriteXml(database, XmlWriteMode.WriteSchema)
        Return 0
    End Function

    ''' <summary>
    ''' The mailings recorded so far, in MTE's database (installed empty, with its table's schema).
    ''' </summary>
    Private Function Load(ByVal database As String) As DataTable
        Dim data As New DataSet
        data.ReadXml(database)
        Return data.Tables("Mailing")
    End Function

    ''' <summary>
    ''' The lenders' forms, form id and name, as the link reads them: MTELINK then MTELINK2, each from
    ''' its .ALT when there is one, else its .MST.
    ''' </summary>
    Private Function FormList(ByVal res As String) As List(Of String())
        Dim forms As New List(Of String())
        For Each name As String In {"MTELINK", "MTELINK2"}
            Dim list As String = Path.Combine(res, name & If(File.Exists(Path.Combine(res, name & ".ALT")), ".ALT", ".MST"))
            If Not File.Exists(list) Then Continue For
            For Each line As String In File.ReadAllLines(list)
                If line.Length > 19 Then forms.Add({Mid(line, 10, 4), Mid(line, 20, 50).TrimEnd})
            Next
        Next
        Return forms
    End Function

    ''' <summary>
    ''' The name of the program that started MTE, as it wrote it in config\protocol.ini ([CTP] APPNAME).
    ''' </summary>
    Private Function AppName(ByVal iq2 As String) As String
        Dim ini As String = Path.Combine(iq2, "config", "protocol.ini")
        If Not File.Exists(ini) Then Return ""
        Dim line As String = File.ReadAllLines(ini).FirstOrDefault(Function(l) l.Trim.StartsWith("APPNAME=", StringComparison.OrdinalIgnoreCase))
        Return If(line Is Nothing, "", line.Substring(line.IndexOf("=") + 1).Trim)
    End Function

    ''' <summary>
    ''' The application's entries that are filled, joined by spaces.
    ''' </summary>
    Private Function Join(ByVal application As mblAppsTmp.mblApps, ByVal ParamArray entries As Integer()) As String
        Return String.Join(" ", entries.Select(Function(e) CStr(application.GetEntry(e))).Where(Function(v) v <> "").ToArray)
    End Function

End Module
