' Builds an XML column-layout description for a custom grid from the first table of a DataSet and
' saves it to a file. The private generator writes the result type, then the primary-key columns
' as hidden columns, then every table column as a configurable column whose width, format and
' alignment come from its data type. The public method supplies the table's key and columns, picks
' the file name, and reports any failure as False instead of throwing.
Imports System.IO
Imports System.Xml
Imports System.Text

Public Class CustomGridXmlGenerator

    Private Shared Function GenerateXml(ByVal resultType As CustomGridResultType, ByRef resultPrimaryKeyColumn As DataColumn(), ByRef resultColumns As DataColumnCollection) As String
        Dim xml As String = String.Empty
        Dim type As String = String.Empty
        Dim width As String = String.Empty
        Dim displayFormat As String = String.Empty
        Dim align As String = String.Empty

        Dim xmlsettings As New XmlWriterSettings
        xmlsettings.Encoding = Encoding.UTF8
        xmlsettings.ConformanceLevel = ConformanceLevel.Auto
        xmlsettings.Indent = True
        Dim ms As New System.IO.MemoryStream

        Using xmlw As XmlWriter = XmlWriter.Create(ms, xmlsettings)
            xmlw.WriteStartDocument()
            xmlw.WriteStartElement("GridColumns")
            ' The root carries the enum both as its numeric value and as its member name.
            xmlw.WriteAttributeString("resultId", Convert.ToInt32(resultType))
            xmlw.WriteAttributeString("resultType", resultType.ToString())
            xmlw.WriteStartElement("HiddenColumns")

            ' Key columns also appear again under ConfigurableColumns, because resultColumns holds
            ' every column of the table.
            For Each dataColumn As DataColumn In resultPrimaryKeyColumn
                xmlw.WriteStartElement("Column")
                xmlw.WriteAttributeString("name", dataColumn.ColumnName)
                xmlw.WriteEndElement()
            Next

            xmlw.WriteEndElement() ' Closing hidden columns element

            xmlw.WriteStartElement("ConfigurableColumns")

            For Each dataColumn As DataColumn In resultColumns

                ' All these numeric types, including Double, Single and Decimal, are labelled
                ' System.Int32 with format N0. For example, a Decimal column gets width 60 and
                ' right alignment.
                If (dataColumn.DataType Is GetType(System.Int16)) Or _
                    (dataColumn.DataType Is GetType(System.Int32)) Or _
                    (dataColumn.DataType Is GetType(System.Int64)) Or _
                    (dataColumn.DataType Is GetType(System.Double)) Or _
                    (dataColumn.DataType Is GetType(System.Single)) Or _
                    (dataColumn.DataType Is GetType(System.Decimal)) Or _
                    (dataColumn.DataType Is GetType(System.Byte)) Then

                    type = "System.Int32"
                    width = "60"
                    displayFormat = "N0"
                    align = "right"

                ElseIf dataColumn.DataType Is GetType(System.DateTime) Then
                    type = "System.DateTime"
                    width = "60"
                    displayFormat = "d"
                    align = "left"

                ElseIf dataColumn.DataType Is GetType(System.Boolean) Then
                    type = "System.Boolean"
                    width = "30"
                    displayFormat = "none"
                    align = "center"
                Else
                    type = "System.String"
                    width = "120"
                    displayFormat = "none"
                    align = "left"
                End If

                xmlw.WriteStartElement("Column")
                xmlw.WriteAttributeString("name", dataColumn.ColumnName)
                xmlw.WriteAttributeString("header", dataColumn.ColumnName)
                xmlw.WriteAttributeString("width", width)
                xmlw.WriteAttributeString("sort", "none")
                ' Every column starts hidden, unsorted and at display order 0.
                xmlw.WriteAttributeString("visible", "false")
                xmlw.WriteAttributeString("displayorder", "0")

                xmlw.WriteStartElement("Format")
                xmlw.WriteAttributeString("type", type)
                xmlw.WriteAttributeString("displayformat", displayFormat)
                xmlw.WriteAttributeString("align", align)
                xmlw.WriteEndElement() ' Close Format element

                xmlw.WriteEndElement() ' Close Column element
            Next

            xmlw.WriteEndElement() ' Close ConfigurableColumns element
            xmlw.WriteEndElement()

            ' Flush pushes buffered output into the stream before it is read. The seek then
            ' rewinds past the written bytes so ReadToEnd returns the whole document, not an empty
            ' string.
            xmlw.Flush()

            Dim sr As New StreamReader(ms, Encoding.UTF8)
            ms.Seek(0, SeekOrigin.Begin)
            xml = sr.ReadToEnd
            xmlw.Close()
            sr.Close()

        End Using
        ms.Close()

        Return xml
    End Function

    Public Shared Function WriteDataSetConfigXmlToFile(ByRef resultsDataSet As DataSet, ByVal resultType As CustomGridResultType, ByVal tempFilePath As String) As Boolean
        Try
            ' No separator is inserted, so tempFilePath must end with one. For example, "out\"
            ' plus a member named Foo gives "out\Foo.xml".
            Dim tempFileFullName As String = tempFilePath & resultType.ToString & ".xml"
            ' Only Tables(0) is used. An empty DataSet throws here and returns False, and an
            ' existing file is overwritten.
            File.WriteAllText(tempFileFullName, GenerateXml(resultType, resultsDataSet.Tables(0).PrimaryKey, resultsDataSet.Tables(0).Columns))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
