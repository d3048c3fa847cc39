' A dictionary that XmlSerializer can write and read back. WriteXml writes each entry as an item
' element that holds a key element and a value element, and an XmlSerializer for each type fills
' them. ReadXml parses that same shape back into the dictionary. WriteXml writes no container
' element of its own. ReadXml starts on the container element and leaves the reader after its end
' tag.
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Xml.Schema

<XmlRoot("dictionary")> _
Public Class CustomDictionary(Of TKey, TValue)
    Inherits Dictionary(Of TKey, TValue)
    Implements IXmlSerializable

    Public Function GetSchema() As System.Xml.Schema.XmlSchema Implements System.Xml.Serialization.IXmlSerializable.GetSchema
        Return Nothing
    End Function

    Public Sub ReadXml(ByVal reader As System.Xml.XmlReader) Implements System.Xml.Serialization.IXmlSerializable.ReadXml
        Dim keySerializer As XmlSerializer = New XmlSerializer(GetType(TKey))
        Dim valueSerializer As XmlSerializer = New XmlSerializer(GetType(TValue))

        ' IsEmptyElement must be read before Read() moves off the container. An empty dictionary
        ' element has no end tag, so the ReadEndElement below would fail on it.
        Dim wasEmpty As Boolean = reader.IsEmptyElement

        ' move past container
        reader.Read()

        If wasEmpty Then
            ' stop here 
            Return
        End If

        While reader.NodeType <> XmlNodeType.EndElement

            reader.ReadStartElement("item")

            reader.ReadStartElement("key")
            Dim key As TKey = DirectCast(keySerializer.Deserialize(reader), TKey)
            reader.ReadEndElement()

            reader.ReadStartElement("value")
            Dim value As TValue = DirectCast(valueSerializer.Deserialize(reader), TValue)
            reader.ReadEndElement()

            ' Add throws on a duplicate key, so a document that repeats a key fails partway
            ' through, leaving the earlier items already added.
            Me.Add(key, value)

            reader.ReadEndElement()
            ' MoveToContent skips whitespace so that the loop test sees the next item or the
            ' container's end tag.
            reader.MoveToContent()
        End While
        ' Consumes the container's end tag so the outer reader continues after the dictionary.
        reader.ReadEndElement()

    End Sub

    Public Sub WriteXml(ByVal writer As System.Xml.XmlWriter) Implements System.Xml.Serialization.IXmlSerializable.WriteXml
        Dim keySerializer As XmlSerializer = New XmlSerializer(GetType(TKey))
        Dim valueSerializer As XmlSerializer = New XmlSerializer(GetType(TValue))

        For Each key As TKey In Me.Keys
            writer.WriteStartElement("item")

            writer.WriteStartElement("key")
            keySerializer.Serialize(writer, key)
            writer.WriteEndElement()

            writer.WriteStartElement("value")
            Dim value As TValue = Me(key)
            valueSerializer.Serialize(writer, value)
            writer.WriteEndElement()

            writer.WriteEndElement()
        Next

    End Sub
End Class
