Imports System.Text.RegularExpressions
Imports System.Xml
Imports System.Xml.Xsl
Imports System.IO

Namespace Utility
  ''' <summary>
  ''' This class has utility functions dealing with XML
  ''' </summary>

#Region " Class XmlFunctions "
  Class XmlFunctions

    ''' <summary>
    ''' Members start at 1, so the default value 0 means no known control was found.
    ''' </summary>
    Friend Enum HTMLControlType
      HTMLInputControl = 1
      HTMLCheckBox
      HTMLRadio
      HTMLTextArea
      HTMLSelect
    End Enum

    ''' <summary>
    ''' Creates a namespace manager for use with XML documents
    ''' </summary>
    ''' <param name="prefix">Namespace prefixes</param>
    ''' <param name="URI">Namespace URIs</param>
    ''' <param name="nameTable">XmlNameTable</param>
    ''' <returns>XmlNamespaceManager instance</returns>
    ''' <remarks>Create an XmlNamespaceManager and load it with
    ''' multiple prefix-URI mappings</remarks>
    Friend Shared Function CreateNamespaceManager(ByVal prefix As String(), ByVal URI As String(), ByVal nameTable As XmlNameTable) As XmlNamespaceManager
      ' Each prefix(i) is mapped to URI(i), so URI must have at least as many entries as prefix.
      Dim nsMngr As New XmlNamespaceManager(nameTable)
      Dim i As Integer

      'Load the namespace manager with multiple prefix-URI mapping
      For i = 0 To prefix.GetUpperBound(0)
        nsMngr.AddNamespace(prefix(i), URI(i))
      Next

      Return nsMngr

    End Function

    ''' <summary>
    ''' Create a XmlNode instance and append it to an existing XML doc
    ''' </summary>
    ''' <param name="document">XmlDocument to which we append the created node</param>
    ''' <param name="parentNode">XmlNode to which we append the created node</param>
    ''' <param name="name">Name of XmlNode to be created</param>
    ''' <param name="value">Value of XmlNode InnerText to be created</param>
    ''' <returns>XmlNode  </returns>
    Friend Shared Function AppendNode(ByVal document As XmlDocument, ByVal parentNode As XmlNode, ByVal name As String, ByVal value As String) As XmlNode
      Dim createElem As XmlNode

      ' The empty namespace URI puts the new element in no namespace, even under a parent with a
      ' default namespace.
      createElem = document.CreateNode(XmlNodeType.Element, name, "")
      ' InnerText is stored as escaped character data, so markup in value is not parsed into child
      ' nodes.
      createElem.InnerText = value
      parentNode.AppendChild(createElem)

      Return createElem
    End Function

    ''' <summary>
    ''' Append an attribute to a XmlNode
    ''' </summary>
    ''' <param name="document">XmlDocument used to create the attribute</param>
    ''' <param name="node">XmlNode to which we append the created attribute</param>
    ''' <param name="name">Name of the attribute to be created</param>
    ''' <param name="value">Value of the attribute to be created</param>
    Friend Shared Sub AppendAttribute(ByVal document As XmlDocument, ByVal node As XmlNode, ByVal name As String, ByVal value As String)
      Dim newAtt As XmlAttribute

      newAtt = document.CreateAttribute(name)
      newAtt.InnerText = value
      ' Attributes is Nothing for anything but an element, so node must be an element.
      node.Attributes.Append(newAtt)

      newAtt = Nothing
    End Sub

    ''' <summary>
    ''' Add a attribute to a XmlNode
    ''' </summary>
    ''' <param name="document">XmlDocument used to create the attribute</param>
    ''' <param name="node">XmlNode to which we prepend the created attribute</param>
    ''' <param name="name">Name of the attribute to be created</param>
    ''' <param name="value">Value of the attribute to be created</param>
    Friend Shared Sub PrependAttribute(ByVal document As XmlDocument, ByVal node As XmlNode, ByVal name As String, ByVal value As String)
      Dim newAtt As XmlAttribute

      newAtt = document.CreateAttribute(name)
      newAtt.InnerText = value
      node.Attributes.Prepend(newAtt)

      newAtt = Nothing
    End Sub

    ''' <summary>
    ''' Check if a specifed attribute exists in a XmlNode
    ''' </summary>
    ''' <param name="node">XmlNode</param>
    ''' <param name="attributeName">name of the Attribute</param>
    ''' <returns>attribute exists</returns>
    Friend Shared Function AttributeExist(ByRef node As XmlNode, ByVal attributeName As String) As Boolean
      Dim returnValue As Boolean
      Dim att As XmlNode

      att = node.Attributes.GetNamedItem(attributeName)
      If Not IsNothing(att) Then
        Return True
      End If

      ' returnValue is never assigned, so this returns False when the attribute is missing.
      Return returnValue
    End Function

    ''' <summary>
    ''' Get the Attribute value from a XmlNode instance
    ''' </summary>
    ''' <param name="node">XmlNode instance</param>
    ''' <param name="attributeName">Name of the attribute</param>
    ''' <returns>String, or empty string if attribute not found</returns>
    Friend Shared Function GetAttributeValue(ByRef node As XmlNode, ByVal attributeName As String) As String
      Dim att As XmlNode

      ' A missing attribute and an empty attribute both give "", so callers cannot tell them
      ' apart.
      If Not IsNothing(node.Attributes.GetNamedItem(attributeName)) Then
        Return node.Attributes.GetNamedItem(attributeName).InnerText
      Else
        Return ""
      End If
    End Function

    ''' <summary>
    ''' Get the Element InnerText from a XMLNode
    ''' </summary>
    ''' <param name="node">XmlNode instance</param>
    ''' <returns>String, or empty string if element not found</returns>
    Friend Shared Function GetElementValue(ByVal node As XmlNode) As String
      If Not IsNothing(node) AndAlso Not IsNothing(node.InnerText) Then
        Return node.InnerText
      Else
        Return ""
      End If
    End Function

    ''' <summary>
    ''' Checks run in a fixed order and the first match wins: a fragment with both a text input and
    ''' a checkbox reports HTMLInputControl.
    ''' </summary>
    Friend Shared Function ReadHTMLControlType(ByVal node As XmlNode) As HTMLControlType
      Dim control As HTMLControlType
      Dim nodeHTML As XmlNode
      Dim xPath As String

      ' Element names and the type value are matched case-sensitively, so INPUT or type='Text'
      ' does not match here.
      xPath = ".//input[@type='text']"
      nodeHTML = GetMandatoryNode(node, xPath)
      If (Not IsNothing(nodeHTML)) Then
        Return HTMLControlType.HTMLInputControl
      End If

      xPath = ".//select"
      nodeHTML = GetMandatoryNode(node, xPath)
      If (Not IsNothing(nodeHTML)) Then
        Return HTMLControlType.HTMLSelect
      End If

      xPath = ".//textarea"
      nodeHTML = GetMandatoryNode(node, xPath)
      If (Not IsNothing(nodeHTML)) Then
        Return HTMLControlType.HTMLTextArea
      End If

      xPath = ".//input[@type='radio']"
      nodeHTML = GetMandatoryNode(node, xPath)
      If (Not IsNothing(nodeHTML)) Then
        Return HTMLControlType.HTMLRadio
      End If

      xPath = ".//input[@type='checkbox']"
      nodeHTML = GetMandatoryNode(node, xPath)
      If (Not IsNothing(nodeHTML)) Then
        Return HTMLControlType.HTMLCheckBox
      End If

      ' control is never assigned, so an unrecognised fragment returns 0.
      Return control

    End Function

    ''' <summary>
    ''' Set the Attribute value for an XmlNode instance
    ''' </summary>
    ''' <param name="node">XmlNode instance</param>
    ''' <param name="attributeName">Name of the Attribute</param>
    ''' <param name="attributeValue">String, new attribute value</param>
    ''' <returns>Boolean, if the attribute value was set</returns>
    Friend Shared Function SetAttributeValue(ByRef node As XmlNode, ByVal attributeName As String, ByVal attributeValue As String) As Boolean
      ' Any exception, such as a node without an attribute collection, gives False instead of
      ' propagating.
      Try
        '
        '--- Check if the attribute exists
        '
        If Not AttributeExist(node, attributeName) Then
          ' A new attribute is prepended and becomes the node's first attribute.
          PrependAttribute(node.OwnerDocument, node, attributeName, attributeValue)
        End If

        node.Attributes(attributeName).InnerText = attributeValue

        Return True

      Catch ex As Exception
        Return False

      End Try

    End Function

    ''' <summary>
    ''' Set the InnerText Xml String value for an XmlNode instance
    ''' </summary>
    ''' <param name="xmlNode">XmlNode instance</param>
    ''' <param name="strNodeValue">Xml Node InnerText</param>
    ''' <returns>The XmlNode instance</returns>
    Friend Shared Function SetElementValue(ByVal xmlNode As System.Xml.XmlNode, ByVal strNodeValue As String) As System.Xml.XmlNode
      ' Errors are swallowed: a Nothing node comes back as Nothing, and a node that cannot take
      ' the text is returned unchanged.
      On Error Resume Next
      xmlNode.InnerText = strNodeValue
      Return xmlNode
    End Function

    ''' <param name="strFirstString">typically containing the larger string</param>
    ''' <param name="strSecondString">typically containing the smaller string</param>
    ''' <remarks>Function ensures that the first string (parameter) is
    ''' longer than the second one, and returns the parameters swapped
    '''  cross by reference</remarks>
    Friend Shared Function SwapStringsBasedOnLength(ByRef strFirstString As String, ByRef strSecondString As String) As Boolean
      ' This always returns True, so callers cannot use the result to detect a swap.
      On Error Resume Next

      ' Len treats Nothing as length 0. Strings of equal length are left in place. Example: ("ab",
      ' "abcd") becomes ("abcd", "ab").
      If Len(strFirstString) <> Len(strSecondString) Then
        If Len(strFirstString) < Len(strSecondString) Then
          Dim strTempString As String = strSecondString
          strSecondString = strFirstString
          strFirstString = strTempString
        End If
      End If

      Return True

    End Function

    ''' <summary>
    ''' Compares two strings, independent on their order
    ''' </summary>
    ''' <param name="strFirstString">Passed in by value: 1st string</param>
    ''' <param name="strSecondString">Passed in by value: 2nd string</param>
    ''' <returns>Boolean value, true if strings match</returns>
    Friend Shared Function CompareStringsBasedOnValue(ByVal strFirstString As String, ByVal strSecondString As String) As Boolean
      Dim blnReturnValue As Boolean = False

      ' Swapping only reorders the arguments, which does not change whether they are equal.
      If SwapStringsBasedOnLength(strFirstString, strSecondString) Then
        ' CompareMethod.Text ignores case, so "ABC" and "abc" match.
        If StrComp(strFirstString, strSecondString, CompareMethod.Text) = 0 Then
          blnReturnValue = True
        End If
      End If

      Return blnReturnValue
    End Function

    ''' <summary>
    ''' Look for the XmlNodes implicitly defined by the path passed in as a node name.
    ''' Note that the path should be the string that appears after the
    '''     "//" or ".//" or "/descendent::" Xpath expression
    '''     
    ''' If this node is found, return it, otherwise return nothing
    ''' </summary>
    ''' <param name="xmlNode">XmlNode instance</param>
    ''' <param name="strNodeName">String, Node name</param>
    ''' <param name="nsManager">Optional namespace manager used with the XPath expression</param>
    ''' <returns>XmlNodeList or Nothing</returns>
    Friend Overloads Shared Function GetMandatoryNodeList(ByVal xmlNode As XmlNode, _
                                    ByVal strNodeName As String, _
                                     Optional ByVal nsManager As XmlNamespaceManager = Nothing) As XmlNodeList

      ' An invalid XPath is swallowed here, and the function returns Nothing instead of throwing.
      On Error Resume Next
      Dim xmlNodeList As XmlNodeList
      Dim strPath As String
      '
      '--- Build the XPath expression
      '
      strPath = ""
      ' Any "/" anywhere in the name makes it a path used as given. Otherwise all descendants are
      ' searched. Example: "item" becomes ".//item", while "a/b" only looks at children a of this
      ' node.
      If InStr(1, strNodeName, "/", CompareMethod.Text) = 0 Then
        strPath = ".//"
      End If
      strPath = strPath + strNodeName

      '
      '--- If we don't use a namespace manager
      '
      If IsNothing(nsManager) Then
        xmlNodeList = xmlNode.SelectNodes(strPath)
      Else
        xmlNodeList = xmlNode.SelectNodes(strPath, nsManager)
      End If


      Return xmlNodeList

    End Function

    ''' <summary>
    ''' Look for the XmlNode(s) implicitly defined by the path passed in as a node name.
    ''' Note that the path should be the string that appears after the
    '''     "//" or ".//" or "/descendent::" Xpath expression
    '''     
    ''' If this node is found, return it, otherwise return nothing
    ''' </summary>
    ''' <param name="node">Parent node instance</param>
    ''' <param name="nodeName">String, Node name</param>
    ''' <param name="nsManager">Optional namespace manager used with the XPath expression</param>
    ''' <returns>XmlNode Instance</returns>
    Friend Overloads Shared Function GetMandatoryNode(ByVal node As XmlNode, _
                                ByVal nodeName As String, _
                                 Optional ByVal nsManager As XmlNamespaceManager = Nothing) As XmlNode

      Dim foundNodeList As XmlNodeList
      ' "/" is first the character searched for, then this variable is reused to hold the full
      ' path.
      Dim fullyQualifiedName As String = "/"

      ' The same "/" rule applies as in GetMandatoryNodeList. There is no error handler here, so
      ' an invalid XPath throws.
      If InStr(1, nodeName, fullyQualifiedName, CompareMethod.Text) = 0 Then
        fullyQualifiedName = ".//" + nodeName
      Else
        fullyQualifiedName = nodeName
      End If

      '
      '--- If we don't use a namespace manager
      '
      If IsNothing(nsManager) Then
        ' SelectSingleNode returns the first match in document order, or Nothing. A prefixed name
        ' needs nsManager.
        GetMandatoryNode = node.SelectSingleNode(fullyQualifiedName)
      Else
        GetMandatoryNode = node.SelectSingleNode(fullyQualifiedName, nsManager)
      End If

      Return GetMandatoryNode

    End Function

    ''' <summary>
    ''' Remove an attribute from an XmlNode
    ''' </summary>
    ''' <param name="node">XmlNode instance</param>
    ''' <param name="attributeName">Name of attribute to be removed</param>
    ''' <returns>Boolean, if the attribute was successfully deleted</returns>
    Friend Shared Function RemoveAttribute(ByRef node As XmlNode, ByVal attributeName As String) As Boolean
      If AttributeExist(node, attributeName) Then
        node.Attributes.RemoveNamedItem(attributeName)
        Return True
      End If

      Return False
    End Function

    ''' <summary>
    ''' Transforms an input xml passed as a XmlNode object with 
    ''' a transformation stylesheet in another XmlNode parameter, and
    ''' returns the transformed output in a string
    ''' </summary>
    ''' <param name="transformXML">XmlNode containing the stylesheets used for the transformation</param>
    ''' <param name="inputXML">XmlNode containing the input which we want to transform</param>
    ''' <returns>String - the transformed output document</returns>
    ''' <remarks>Function uses the built in XSLT parser</remarks>
    Friend Shared Function XSLTransform(ByVal transformXML As XmlNode, ByVal inputXML As XmlNode) As String

      ' The stylesheet is compiled again on every call.
      Dim xslt As New XslCompiledTransform
      Dim myXmlAnalys As XmlDocument
      Dim TmpIndataFile As String
      Dim TmpUtdataFile As String
      Dim result As String

      myXmlAnalys = New XmlDocument
      ' With no resolver, DTDs and external entities in the input are not fetched.
      myXmlAnalys.XmlResolver = Nothing

      '
      '--- Create temporary files to hold the input and output documents
      '
      TmpIndataFile = Path.GetTempFileName
      TmpUtdataFile = Path.GetTempFileName

      '
      '--- Load the XML, save to a temporary file
      '
      myXmlAnalys.LoadXml(inputXML.OuterXml)
      ' The transform reads its input from this file path, not from the in-memory node.
      myXmlAnalys.Save(TmpIndataFile)
      Try

        '
        '--- Load the XSL with the style sheet passed in
        '
        xslt.Load(transformXML.CreateNavigator)

        ' The output file from GetTempFileName is overwritten with the transform result.
        xslt.Transform(TmpIndataFile, TmpUtdataFile)

        '
        '--- Check if it is a well formed XML
        '
        Try
          Dim outputDoc As New XmlDocument
          outputDoc.XmlResolver = Nothing
          ' Output that is not well-formed XML, such as text or HTML output, fails to load and
          ' gives "".
          outputDoc.Load(TmpUtdataFile)
          ' OuterXml re-serialises the document, so its whitespace and formatting can differ from
          ' the raw transform output.
          result = outputDoc.OuterXml
        Catch ex As Exception
          result = ""
        Finally
          xslt = Nothing
          myXmlAnalys = Nothing
        End Try


      Catch xsltProcEx As Xml.Xsl.XsltException
        ' Only XsltException is turned into "". Other exception types propagate to the caller.
        result = ""

      Finally
        If File.Exists(TmpIndataFile) Then
          File.Delete(TmpIndataFile)
        End If
        If File.Exists(TmpUtdataFile) Then
          File.Delete(TmpUtdataFile)
        End If

      End Try

      Return result

    End Function

  End Class

#End Region

End Namespace
