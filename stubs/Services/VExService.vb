' Stand-in for the VEx valuation exchange web service (VEx.asmx, namespace http://tempuri.org/) that
' crmDBA's VExData calls through its proxy crmDBA.Evdetec.VEx: the lists of lenders, report types and
' valuers it offers, read from <folder>/vex/lenders.txt, reporttypes.txt and valuers.txt (ID and name,
' tab-separated, one a line), and the instructions it is sent, each checked and kept in
' <folder>/vex/instructions/<reference>.xml.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

<XmlType([Namespace]:="http://tempuri.org/")>
Public Class VExLender
    Public ID As String
    Public Name As String
End Class

<XmlType([Namespace]:="http://tempuri.org/")>
Public Class VExReportType
    Public ID As String
    Public Name As String
End Class

<XmlType([Namespace]:="http://tempuri.org/")>
Public Class VExValuer
    Public ID As String
    Public Name As String
End Class

Public Class VExService
    Private m_Folder As String

    Public Sub New(ByVal folder As String)
        m_Folder = Path.Combine(folder, "vex")
        Directory.CreateDirectory(Path.Combine(m_Folder, "instructions"))
    End Sub

    Public Function GetVExLenders() As VExLender()
        Return Read("lenders.txt").Select(Function(p) New VExLender With {.ID = p(0), .Name = p(1)}).ToArray
    End Function

    Public Function GetVExReportTypes() As VExReportType()
        Return Read("reporttypes.txt").Select(Function(p) New VExReportType With {.ID = p(0), .Name = p(1)}).ToArray
    End Function

    Public Function GetVExValuers() As VExValuer()
        Return Read("valuers.txt").Select(Function(p) New VExValuer With {.ID = p(0), .Name = p(1)}).ToArray
    End Function

    ''' <summary>
    ''' Takes an instruction: an Instruction document of version 1 from the source it names, with
    ''' its reference, the property to value and the borrowers. Answers with the reference the
    ''' instruction is kept under; a message it cannot take is refused with the reason.
    ''' </summary>
    Public Function SubmitVExInstruction(ByVal MESSAGE As String, ByVal VERSIONID As Integer, ByVal SOURCEGUID As String) As String
        If VERSIONID <> 1 Then Throw New Exception("Unknown message version " & VERSIONID)
        If String.IsNullOrEmpty(SOURCEGUID) Then Throw New Exception("No source given")
        Dim doc As New XmlDocument
        doc.LoadXml(If(MESSAGE, ""))
        Dim instruction As XmlElement = doc.DocumentElement
        If instruction.LocalName <> "Instruction" Then Throw New Exception("The message is no Instruction")
        If Text(instruction, "SourceGUID") <> SOURCEGUID Then Throw New Exception("The instruction is not from source " & SOURCEGUID)
        If Text(instruction, "InstructionRef") = "" Then Throw New Exception("The instruction has no InstructionRef")
        If Text(instruction, "InsertInstruction/New/NewAddress/Street") = "" AndAlso Text(instruction, "InsertInstruction/New/NewAddress/PostCode") = "" Then
            Throw New Exception("The instruction has no property address")
        End If
        If Text(instruction, "InsertInstruction/Borrowers/Borrower1Name/FullName") = "" Then Throw New Exception("The instruction has no borrower")
        SyncLock Me
            Dim reference As String = "VEX" & (Directory.GetFiles(Path.Combine(m_Folder, "instructions")).Length + 1).ToString("000000")
            doc.Save(Path.Combine(m_Folder, "instructions", reference & ".xml"))
            Return reference
        End SyncLock
    End Function

    Private Shared Function Text(ByVal parent As XmlElement, ByVal path As String) As String
        Dim node As XmlNode = parent.SelectSingleNode(path)
        Return If(node Is Nothing, "", node.InnerText.Trim)
    End Function

    Private Function Read(ByVal fileName As String) As IEnumerable(Of String())
        Dim file As String = Path.Combine(m_Folder, fileName)
        If Not IO.File.Exists(file) Then Return New String()() {}
        Return IO.File.ReadAllLines(file).Where(Function(l) l.Contains(vbTab)).Select(Function(l) l.Split(vbTab.ToCharArray, 2)).ToList
    End Function

End Class
