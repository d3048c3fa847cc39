Option Strict On
Option Explicit On 

Imports System.Xml
Imports System.Xml.Schema
Imports System.IO

''' <summary>
''' Errors accumulate across calls to ValidateXmlAgainstSchema, so use a new instance or clear
''' ValidationErrors between documents.
''' </summary>
Public Class XmlValidator
  Implements IDisposable

#Region " Private Data "

  Dim _validationErrors As List(Of String)

#End Region

#Region " Constructor "
  Public Sub New()
    _validationErrors = New List(Of String)
  End Sub

#End Region

#Region " Properties "
  ''' <summary>
  ''' This returns the live list, not a copy.
  ''' </summary>
  Public ReadOnly Property ValidationErrors As List(Of String)
    Get
      Return _validationErrors
    End Get
  End Property

#End Region

  ''' <summary>
  ''' Gets the schema and initializes a validating XmlReader with it
  ''' </summary>
  ''' <param name="sXMLData">XML data to be validated</param>
  ''' <param name="xsdFileName">Path of the XSD file</param>
  Public Sub ValidateXmlAgainstSchema(ByRef sXMLData As String, ByVal xsdFileName As String)

    ' Set up the validation settings: we use the SAX approach for validation
    ' User event handler is added to the ValidationEventHandler 
    ' First, load the XLM Schema Definition from the XSD file.
    Using xsdReader As XmlReader = XmlReader.Create(xsdFileName)

      Dim schema As System.Xml.Schema.XmlSchema
      ' Problems found while reading the schema are added to the same list as document errors.
      schema = XmlSchema.Read(xsdReader, AddressOf OnValidationEvent)

      ' Initialize the validation settings and load the schema
      Dim xmlReaderSettings As New XmlReaderSettings
      xmlReaderSettings.ValidationType = ValidationType.Schema
      ' Warnings land in ValidationErrors too and cannot be told apart from errors.
      xmlReaderSettings.ValidationFlags = xmlReaderSettings.ValidationFlags Or XmlSchemaValidationFlags.ReportValidationWarnings
      AddHandler xmlReaderSettings.ValidationEventHandler, AddressOf OnValidationEvent
      xmlReaderSettings.Schemas.Add(schema)

      '
      '--- Validate the content of the XML data
      '
      Using xmlValidatingStream As XmlReader = XmlReader.Create(New StringReader(sXMLData), xmlReaderSettings)
        ' Reading to the end drives validation. Malformed XML throws XmlException instead of
        ' being collected.
        Do While xmlValidatingStream.Read()
        Loop
      End Using
    End Using

  End Sub

  ''' <summary>
  ''' Collect any warnings or errors.
  ''' </summary>
  ''' <param name="sender">Event source</param>
  ''' <param name="e">Validation event data</param>
  Private Sub OnValidationEvent(ByVal sender As Object, ByVal e As Xml.Schema.ValidationEventArgs)
    _validationErrors.Add(e.Message)
  End Sub

#Region "IDisposable Members"

  Public Sub Dispose() Implements System.IDisposable.Dispose
    ' After Dispose, ValidationErrors returns Nothing.
    _validationErrors = Nothing

  End Sub

#End Region

End Class
