' Stand-ins for the host programs (not rebuilt) that 003_crmLinks reaches by CreateObject: the MBL
' broker toolbox (mblAppsTmp, MBLCDBinterface, mblMTEData, mblMTEForms, MBarcAPI), Trigold
' (TrigoldCR), the L&G quote engine (LegalAndGeneral.QATInterface), Protection Choices (Choices32)
' and Internet Explorer. Each holds only the members the program calls. The MBL application record
' is kept in a file of the user's, where the broker's programs (stubs/MBL) read it; the client
' database lives in memory for the process; the document archive is the folder the broker program
' files in; MTE's mailing database is the file the MTE stand-in writes (stubs/MBL/MTE). The other
' programs' own data (Trigold cases, Protection Choices' quotes) is not here, so those calls answer
' "not found" or "not installed" and no window is shown.
' The L&G engine works on the request files it is handed and answers with files beside its answer.
Imports System.Collections.Generic
Imports System.Runtime.InteropServices

Namespace mblAppsTmp
    ''' <summary>
    ''' The current loan application: numbered entries, kept in the user's AppsTmp.xml (local
    ''' application data, MBL folder), where the broker's programs read it in their own processes
    ''' (OpenFile, GetEntry).
    ''' </summary>
    <ProgId("mblAppsTmp.mblApps")> _
    Public Class mblApps
        Friend Shared Current As Dictionary(Of Integer, Object)

        Private Shared ReadOnly Property FileName() As String
            Get
                Return IO.Path.Combine(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "MBL"), "AppsTmp.xml")
            End Get
        End Property

        Public Sub NewApp()
            Current = New Dictionary(Of Integer, Object)
            Save()
        End Sub

        ''' <summary>
        ''' Reads the application from its file; False when there is no application to open.
        ''' </summary>
        Public Function OpenFile() As Boolean
            If Not IO.File.Exists(FileName) Then Return False
            Dim file As New Xml.XmlDocument
            file.Load(FileName)
            Dim entries As New Dictionary(Of Integer, Object)
            For Each entry As Xml.XmlElement In file.DocumentElement.ChildNodes
                Dim value As Object = entry.InnerText
                Try
                    value = Convert.ChangeType(value, Type.GetType(entry.GetAttribute("type")), Globalization.CultureInfo.InvariantCulture)
                Catch ex As Exception
                End Try
                entries(CInt(entry.GetAttribute("n"))) = value
            Next
            Current = entries
            Return True
        End Function

        Public Sub CloseFile()
        End Sub

        Public Sub SetEntry(ByVal entry As Integer, ByVal value As Object)
            If Current Is Nothing Then Throw New COMException("No application is open")
            Current(entry) = value
            Save()
        End Sub

        ''' <summary>
        ''' The entry's value, "" when it was never set.
        ''' </summary>
        Public Function GetEntry(ByVal entry As Integer) As Object
            If Current Is Nothing Then OpenFile()
            If Current IsNot Nothing AndAlso Current.ContainsKey(entry) Then Return Current(entry)
            Return ""
        End Function

        ''' <summary>
        ''' Writes the current application to its file, each entry with its value's type.
        ''' </summary>
        Friend Shared Sub Save()
            Dim file As New Xml.XmlDocument
            file.AppendChild(file.CreateElement("AppsTmp"))
            For Each entry As KeyValuePair(Of Integer, Object) In Current
                Dim element As Xml.XmlElement = file.CreateElement("Entry")
                element.SetAttribute("n", entry.Key.ToString)
                If entry.Value IsNot Nothing Then element.SetAttribute("type", entry.Value.GetType.FullName)
                element.InnerText = Convert.ToString(entry.Value, Globalization.CultureInfo.InvariantCulture)
                file.DocumentElement.AppendChild(element)
            Next
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(FileName))
            file.Save(FileName)
        End Sub
    End Class
End Namespace

Namespace MBLCDBinterface
    ''' <summary>
    ''' Moves the current application to and from the broker's client database.
    ''' </summary>
    <ProgId("MBLCDBinterface.CDBAppsTmp")> _
    Public Class CDBAppsTmp
        Private Shared ReadOnly Clients As New Dictionary(Of Integer, Dictionary(Of Integer, Object))
        Public LastErrorDesc As String = ""

        ''' <summary>
        ''' Saves the current application as a client; a client number of 0 gets the next free one.
        ''' </summary>
        Public Sub AppsTmpToCDB(ByRef clientId As Integer)
            If mblAppsTmp.mblApps.Current Is Nothing Then Throw New COMException("No application is open")
            SyncLock Clients
                If clientId = 0 Then clientId = Clients.Count + 1
                Clients(clientId) = New Dictionary(Of Integer, Object)(mblAppsTmp.mblApps.Current)
            End SyncLock
        End Sub

        ''' <summary>
        ''' Loads the client into the current application: 0 when done, 1 when there is no such client.
        ''' </summary>
        Public Function CDBtoAppsTmp(ByVal clientId As Integer) As Integer
            SyncLock Clients
                If Not Clients.ContainsKey(clientId) Then
                    LastErrorDesc = " - client " & clientId & " not found"
                    Return 1
                End If
                mblAppsTmp.mblApps.Current = New Dictionary(Of Integer, Object)(Clients(clientId))
                mblAppsTmp.mblApps.Save()
            End SyncLock
            Return 0
        End Function
    End Class
End Namespace

Namespace mblMTEData
    ''' <summary>
    ''' MTE's mailing database, IQ2\Data\mte.mdb (an Access file in MTE itself): the stand-in MTE
    ''' (stubs/MBL/MTE) keeps its table of mailings, with their types, as a DataSet file beside it,
    ''' mte.xml, and each mailing's documents in the folder Data\&lt;MainId&gt;.
    ''' </summary>
    <ProgId("mblMTEData.Data")> _
    Public Class Data
        Public ReadOnly Grid As New MteGrid
    End Class

    ''' <summary>
    ''' The mailings in client order, read at Connect, and the one the grid is on.
    ''' </summary>
    Public Class MteGrid
        Public ErrorDesc As String = ""
        Private m_Folder As String
        Private m_Rows As DataRow() = {}
        Private m_Position As Integer

        Public ReadOnly Property EOF() As Boolean
            Get
                Return m_Position >= m_Rows.Length
            End Get
        End Property

        ''' <summary>
        ''' The mailing the grid is on.
        ''' </summary>
        Public ReadOnly Property Data() As Mailing
            Get
                If EOF Then Throw New COMException("There is no current mailing")
                Return New Mailing(m_Rows(m_Position))
            End Get
        End Property

        Public Function Connect(ByVal databasePath As String) As Boolean
            Dim file As String = IO.Path.ChangeExtension(databasePath.Replace("\"c, IO.Path.DirectorySeparatorChar), ".xml")
            If Not IO.File.Exists(file) Then
                ErrorDesc = " - the MTE database " & databasePath & " was not found"
                Return False
            End If
            Dim database As New DataSet
            database.ReadXml(file)
            m_Rows = database.Tables("Mailing").Rows.Cast(Of DataRow).OrderBy(Function(r) r("ClientId")).ToArray
            m_Folder = IO.Path.GetDirectoryName(file)
            m_Position = 0
            Return True
        End Function

        ''' <summary>
        ''' Moves to the first mailing whose field holds the value; False (and at the end) when none does.
        ''' </summary>
        Public Function Find(ByVal value As String, ByVal field As String) As Boolean
            m_Position = 0
            While Not EOF AndAlso Convert.ToString(m_Rows(m_Position)(field)) <> value
                m_Position += 1
            End While
            Return Not EOF
        End Function

        Public Sub MoveNext()
            m_Position += 1
        End Sub

        ''' <summary>
        ''' Copies the current mailing's documents that match the pattern into the folder; False when it
        ''' has none.
        ''' </summary>
        Public Function GetDataFile(ByVal folder As String, ByVal pattern As String) As Boolean
            Dim documents As String = IO.Path.Combine(m_Folder, Data.MainId)
            ' The pattern matches names in any case, as on Windows.
            Dim files As String() = If(IO.Directory.Exists(documents), IO.Directory.GetFiles(documents), New String() {}) _
                .Where(Function(f) IO.Path.GetFileName(f).ToUpperInvariant Like pattern.ToUpperInvariant).ToArray
            If files.Length = 0 Then
                ErrorDesc = " - mailing " & Data.MainId & " has no " & pattern & " document"
                Return False
            End If
            For Each file As String In files
                IO.File.Copy(file, IO.Path.Combine(folder, IO.Path.GetFileName(file)), True)
            Next
            Return True
        End Function
    End Class

    ''' <summary>
    ''' One mailing: AppType 1 AIP, 2 FAF (full application), 3 KFI; Status the form's,
    ''' TransmissionStatus its sending's, Description the lender's; CaseId the lender's reference.
    ''' </summary>
    Public Class Mailing
        Public ClientId, AppType As Integer
        Public MainId, LenderName, Status, TransmissionStatus, Description, CaseId As String
        Public DateTime As Date

        ''' <summary>
        ''' Each field takes the column of its name.
        ''' </summary>
        Friend Sub New(ByVal row As DataRow)
            For Each field As Reflection.FieldInfo In GetType(Mailing).GetFields
                field.SetValue(Me, row(field.Name))
            Next
        End Sub
    End Class
End Namespace

Namespace mblMTEForms
    ''' <summary>
    ''' MTE's lender forms, by form id, with their type: KFI, AIP (a decision in principle) or FAF (a
    ''' full application). Which lender offers which form is listed in MBL's RES\MTELINK.MST;
    ''' the stand-in MTE (stubs/MBL/MTE) sends these forms. Items count from 1.
    ''' </summary>
    <ProgId("mblMTEForms.MTEForms")> _
    Public Class MTEForms
        Private Shared ReadOnly Forms As MTEForm() = {
            New MTEForm(11, "KFI"), New MTEForm(12, "AIP"), New MTEForm(13, "FAF"),
            New MTEForm(21, "KFI"), New MTEForm(22, "AIP"), New MTEForm(23, "FAF")}

        Public ReadOnly Property Count() As Integer
            Get
                Return Forms.Length
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As MTEForm
            Get
                Return Forms(index - 1)
            End Get
        End Property
    End Class

    Public Class MTEForm
        Public ReadOnly ID As Integer
        Public ReadOnly formtype As String

        Friend Sub New(ByVal id As Integer, ByVal formtype As String)
            Me.ID = id
            Me.formtype = formtype
        End Sub
    End Class
End Namespace

Namespace MBarcAPI
    ''' <summary>
    ''' The MBL document archive: the folder the broker program files its documents in and names in
    ''' the toolbox's settings (MBL-Toolbox, Archive, Folder). Each document is a zip, &lt;key&gt;.zip,
    ''' beside its record &lt;key&gt;.xml: a DOCUMENT element with its ArchiverKey, DocumentType,
    ''' DocumentDate and the values it is searched by (firstapplicant, clientid).
    ''' </summary>
    <ProgId("MBarcAPI.clsMBarcAPI")> _
    Public Class clsMBarcAPI
        Private Shared Function Folder() As String
            Return GetSetting("MBL-Toolbox", "Archive", "Folder", "")
        End Function

        ''' <summary>
        ''' Lists in result, oldest first, the documents that match every CRITERIA of the search
        ''' request and are dated from its FROMDOCUMENTDATE on; False when there is none.
        ''' </summary>
        Public Function MBFindDocument(ByVal request As String, ByRef result As String) As Boolean
            Dim search As New Xml.XmlDocument
            search.LoadXml(request)
            Dim fromDate As Date = Date.MinValue
            Dim dates As Xml.XmlNode = search.SelectSingleNode("/REQUEST/DATES/FROMDOCUMENTDATE")
            If dates IsNot Nothing Then fromDate = Date.Parse(dates.InnerText, Globalization.CultureInfo.InvariantCulture)
            Dim found As New SortedList(Of String, String)
            If Folder() <> "" AndAlso IO.Directory.Exists(Folder()) Then
                For Each file As String In IO.Directory.GetFiles(Folder(), "*.xml")
                    Dim record As New Xml.XmlDocument
                    record.Load(file)
                    Dim document As Xml.XmlElement = record.DocumentElement
                    Dim matches As Boolean = Date.Parse(document.GetAttribute("DocumentDate"), Globalization.CultureInfo.InvariantCulture) >= fromDate
                    For Each criteria As Xml.XmlElement In search.SelectNodes("/REQUEST/CRITERIAS/CRITERIA")
                        matches = matches AndAlso String.Equals(document.GetAttribute(criteria.GetAttribute("param")), criteria.GetAttribute("value"), StringComparison.OrdinalIgnoreCase)
                    Next
                    If matches Then found.Add(document.GetAttribute("DocumentDate") & document.GetAttribute("ArchiverKey"), document.OuterXml)
                Next
            End If
            result = "<DOCUMENTS>" & String.Concat(found.Values) & "</DOCUMENTS>"
            Return found.Count > 0
        End Function

        ''' <summary>
        ''' Copies the document's zip to &lt;EXTRACTPATH&gt;&lt;ARCHIVERKEY&gt;.zip; False when the archive
        ''' has no such document.
        ''' </summary>
        Public Function MBRetrieveDocument(ByVal request As String) As Boolean
            Dim retrieve As New Xml.XmlDocument
            retrieve.LoadXml(request)
            Dim key As String = retrieve.SelectSingleNode("/REQUEST/ARCHIVERKEY").InnerText
            Dim zip As String = IO.Path.Combine(Folder(), key & ".zip")
            If Folder() = "" OrElse key = "" OrElse Not IO.File.Exists(zip) Then Return False
            IO.File.Copy(zip, IO.Path.Combine(retrieve.SelectSingleNode("/REQUEST/EXTRACTPATH").InnerText, key & ".zip"), True)
            Return True
        End Function
    End Class
End Namespace

Namespace TrigoldCR
    ''' <summary>
    ''' A Trigold case; no Trigold cases are here.
    ''' </summary>
    <ProgId("TrigoldCR.TrigoldCase")> _
    Public Class TrigoldCase
        Public Function loadLong(ByVal caseId As Integer) As Boolean
            Return False
        End Function
    End Class
End Namespace

Namespace LegalAndGeneral.QATInterface
    ''' <summary>
    ''' The L&amp;G quote engine. It reads the request file (qat_request_message) and writes its
    ''' answer (qat_response_message) with the files it names beside the answer file. A quote needs
    ''' the adviser's agency numbers; a home insurance quote (mode HIC) is priced from the
    ''' property's bedrooms and age and carries its figures (hic_detail); a protection quote (PC)
    ''' has only its documents. An apply of a stored quote completes the application at once (its
    ''' SDF and its new-business message, NBM); a transmit of an NBM is accepted.
    ''' </summary>
    <ProgId("LegalAndGeneral.QATInterface.QATInterface")> _
    Public Class QATInterface
        Public Sub Quote(ByVal engine As Object, ByVal inputFile As String, ByVal outputFile As String)
            Dim request As Xml.XmlDocument = Load(inputFile)
            If Value(request, "metadata/adviser/life_agency") = "" OrElse Value(request, "metadata/adviser/gi_agency") = "" Then
                Throw New COMException("no agency numbers were given")
            End If
            Dim bedrooms As Integer = Math.Max(1, Math.Min(9, CInt(Val(Value(request, "fact_find/property_bedrooms")))))
            Dim built As Integer = CInt(Val(Value(request, "fact_find/property_year_built")))
            Dim monthly As Decimal = Math.Round((12D + 3D * bedrooms) * If(built > 0 AndAlso built < 1920, 1.2D, 1D), 2)
            Dim address As String = Value(request, "fact_find/property_address_line_1") & ", " & Value(request, "fact_find/property_postcode")

            Dim document As String = outputFile & ".quote.txt"
            Dim data As String = outputFile & ".quote.xml"
            IO.File.WriteAllText(document, "Legal & General quote for " & address & ": " & monthly.ToString("0.00") & " a month")
            IO.File.WriteAllText(data, "<quote><address>" & Security.SecurityElement.Escape(address) & "</address><monthly>" & monthly.ToString("0.00") & "</monthly></quote>")
            Dim detail As String = ""
            If Value(request, "metadata/application/mode") = "HIC" Then
                detail = "<management_information><hic_detail><buildings_cover>Yes</buildings_cover><contents_cover>Yes</contents_cover>" &
                    "<buildings_accidental_damage>No</buildings_accidental_damage><buildings_sum_assured>" & bedrooms & "</buildings_sum_assured>" &
                    "<contents_sum_assured>" & bedrooms * 10000 & "</contents_sum_assured><family_legal_protection_cover>No</family_legal_protection_cover>" &
                    "<total_premium_monthly>" & monthly.ToString("0.00") & "</total_premium_monthly><total_premium_yearly>" & (monthly * 12).ToString("0.00") & "</total_premium_yearly></hic_detail></management_information>"
            End If
            IO.File.WriteAllText(outputFile, "<qat_response_message><quote><quote_pdf>" & document & "</quote_pdf><quote_xml>" & data & "</quote_xml>" & detail & "</quote></qat_response_message>")
        End Sub

        Public Sub Apply(ByVal engine As Object, ByVal inputFile As String, ByVal outputFile As String)
            Dim request As Xml.XmlDocument = Load(inputFile)
            Dim quote As String = Read(Value(request, "quote_xml"))
            If quote = "" Then Throw New COMException("there is no quote to apply for")
            Dim sdf As String = outputFile & ".sdf"
            Dim nbm As String = outputFile & ".nbm.xml"
            Dim pacId As String = "PAC" & DateTime.Now.Ticks
            IO.File.WriteAllText(sdf, "<application><pac_id>" & pacId & "</pac_id>" & quote & "</application>")
            IO.File.WriteAllText(nbm, "<new_business><pac_id>" & pacId & "</pac_id></new_business>")
            IO.File.WriteAllText(outputFile, "<qat_response_message><metadata><application_info><status>COMPLETE</status><pac_id>" & pacId & "</pac_id></application_info></metadata>" &
                "<application><apply_sdf>" & sdf & "</apply_sdf><apply_nbm>" & nbm & "</apply_nbm></application></qat_response_message>")
        End Sub

        Public Function Transmit(ByVal engine As Object, ByVal inputFile As String) As Boolean
            Dim request As Xml.XmlDocument = Load(inputFile)
            Return request.DocumentElement.GetAttribute("type") = "TRANSMIT" AndAlso Read(Value(request, "transmit_nbm")).Contains("<pac_id>")
        End Function

        ''' <summary>
        ''' The text of a file the request names, "" when there is none.
        ''' </summary>
        Private Shared Function Read(ByVal file As String) As String
            Try
                Return IO.File.ReadAllText(file)
            Catch ex As Exception
                Return ""
            End Try
        End Function

        Private Shared Function Load(ByVal file As String) As Xml.XmlDocument
            Dim document As New Xml.XmlDocument
            document.Load(file)
            Return document
        End Function

        ''' <summary>
        ''' The text of the element at the path under the message, "" when it is absent (the program
        ''' leaves empty elements out).
        ''' </summary>
        Private Shared Function Value(ByVal request As Xml.XmlDocument, ByVal path As String) As String
            Dim node As Xml.XmlNode = request.DocumentElement.SelectSingleNode(path)
            Return If(node Is Nothing, "", node.InnerText.Trim)
        End Function
    End Class
End Namespace

Namespace Choices32
    ''' <summary>
    ''' Protection Choices, which is not installed here: parse writes no quotes.
    ''' </summary>
    <ProgId("Choices32.Startup")> _
    Public Class Startup
        Public msfilepath As String
        Public pcfilepath As String

        Public Sub parse()
        End Sub
    End Class
End Namespace

Namespace InternetExplorer
    ''' <summary>
    ''' The browser: it keeps the page it is given; no window is shown and no form is posted.
    ''' </summary>
    <ProgId("InternetExplorer.Application")> _
    Public Class Application
        Public Visible As Boolean
        Public ReadOnly Document As New Page
        ' The page is loaded as soon as Navigate returns (READYSTATE_COMPLETE).
        Public ReadOnly Busy As Boolean = False
        Public ReadOnly ReadyState As Integer = 4

        Public Sub Navigate(ByVal url As String)
            Document.body.innerHTML = ""
        End Sub
    End Class

    Public Class Page
        Public ReadOnly body As New PageBody
        Public ReadOnly AutoLogin As New PageForm
    End Class

    Public Class PageBody
        Public innerHTML As String = ""
    End Class

    Public Class PageForm
        Public Sub submit()
        End Sub
    End Class
End Namespace
