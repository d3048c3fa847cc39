' Validates XML text or a file against one XSD and returns the validation messages as a list. A
' per-thread error list is replaced at the start of each string validation and filled by the event
' handler, so an empty list means the document passed; malformed XML throws while loading instead.
Imports System.Xml
Imports System.Xml.Schema
Public Class XmlValidator

	''' <summary>
	''' One per thread; each ValidateXmlString call replaces it with a new list.
	''' </summary>
	<System.ThreadStatic> private shared mErrors as List(Of String)

	Public Shared Function ValidateXmlString(Xml as String, XsdPath as String) As List(Of String)
		mErrors = new List(Of String)()
		Dim xmlDoc As New XmlDocument()
		' Nothing stops the document from resolving external resources while it loads.
		xmlDoc.XmlResolver = Nothing
		xmlDoc.LoadXml(Xml)
		
		xmlDoc.Schemas.Add("",XsdPath)
		' With a handler supplied, each validation error is reported to it instead of thrown, so
		' every message is collected.
		xmlDoc.Validate(New ValidationEventHandler(AddressOf ValidationEventHandler))
		
		Return mErrors
	End Function
	
	Public Shared Function ValidateXmlFile(XmlPath as String, XsdPath as String) As List(Of String)
		Dim xmlContent as String = System.IO.File.ReadAllText(XmlPath)
		Return ValidateXmlString(xmlContent, XsdPath)
	End Function
	
Private Shared Sub ValidationEventHandler(ByVal sender As Object, ByVal e As ValidationEventArgs)
    mErrors.Add(e.Message )
End Sub 
End Class
