' Stand-in for the AFD Postcode Everywhere server that crmLinks' postcode finder (frmAFDLookup) asks,
' at the server name in the system setting PAF_AFD_ServerName: addresslist.pce?postcode= lists the
' addresses of a postcode, addresslookup.pce?postkey= gives one address. The addresses are read from
' <folder>/addresses.txt, one a line: postcode, organisation, property, street, locality, town,
' county, tab-separated.
Imports System.IO
Imports System.Xml

Public Class AddressLookup
    Private m_File As String

    Public Sub New(ByVal file As String)
        m_File = file
    End Sub

    ''' <summary>
    ''' The lines of the file whose postcode matches (case and spaces aside), each with its key: the
    ''' line number.
    ''' </summary>
    Private Function Find(ByVal matches As Func(Of String(), Integer, Boolean)) As List(Of KeyValuePair(Of Integer, String()))
        Dim result As New List(Of KeyValuePair(Of Integer, String()))
        If Not File.Exists(m_File) Then Return result
        Dim lines As String() = File.ReadAllLines(m_File)
        For i As Integer = 0 To lines.Length - 1
            Dim fields As String() = (lines(i) & New String(ControlChars.Tab, 6)).Split(ControlChars.Tab)
            If lines(i).Trim <> "" AndAlso matches(fields, i + 1) Then result.Add(New KeyValuePair(Of Integer, String())(i + 1, fields))
        Next
        Return result
    End Function

    Private Shared Function Normal(ByVal postcode As String) As String
        Return If(postcode, "").Replace(" ", "").ToUpperInvariant
    End Function

    ''' <summary>
    ''' Each item's text is the postcode as asked for, a tab and the address; a postcode with no
    ''' addresses gives one item whose text begins "Error".
    ''' </summary>
    Public Function List(ByVal postcode As String) As String
        Dim doc As New XmlDocument
        Dim root As XmlNode = doc.AppendChild(doc.CreateElement("AFDPostcodeEverywhere"))
        Dim found = Find(Function(f, n) Normal(f(0)) = Normal(postcode) AndAlso Normal(postcode) <> "")
        If found.Count = 0 Then AddItem(root, "Error: no addresses found for " & postcode, "")
        For Each address In found
            Dim f As String() = address.Value
            Dim parts As String() = Array.FindAll(New String() {f(1), (f(2) & " " & f(3)).Trim, f(4), f(5)}, Function(p) p <> "")
            AddItem(root, postcode & vbTab & String.Join(", ", parts), address.Key.ToString)
        Next
        Return doc.OuterXml
    End Function

    Private Shared Sub AddItem(ByVal root As XmlNode, ByVal text As String, ByVal id As String)
        Dim item As XmlNode = root.AppendChild(root.OwnerDocument.CreateElement("AddressListItem"))
        item.AppendChild(root.OwnerDocument.CreateElement("Text")).InnerText = text
        item.AppendChild(root.OwnerDocument.CreateElement("Id")).InnerText = id
    End Sub

    ''' <summary>
    ''' The address of that key; an unknown key gives an address with every part empty.
    ''' </summary>
    Public Function Lookup(ByVal postkey As String) As String
        Dim found = Find(Function(fields, n) n.ToString = postkey)
        Dim f As String() = If(found.Count = 0, New String(6) {}, found(0).Value)
        Dim doc As New XmlDocument
        Dim address As XmlNode = doc.AppendChild(doc.CreateElement("AFDPostcodeEverywhere")).AppendChild(doc.CreateElement("Address"))
        Dim names As String() = {"Postcode", "Organisation", "Property", "Street", "Locality", "Town", "County"}
        For i As Integer = 0 To names.Length - 1
            address.AppendChild(doc.CreateElement(names(i))).InnerText = If(f(i), "")
        Next
        Return doc.OuterXml
    End Function

End Class
