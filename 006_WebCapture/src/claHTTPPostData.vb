' Fills an XML pre-population template with values taken from a client information object and the
' settings, and leaves the finished XML text in ProcessedXML. ProcessXML visits every element of
' the template, clones elements that carry MBL_REPEAT, and hands each element's attributes to
' ProcessNodeList. ProcessNodeList resolves attribute values written as $name$ through getPostVar.
' getPostVar finds the named post variable in the settings and runs its processing instructions in
' order over one running value, reading the client object either by reflection through
' getNestedObject or by XPath over its XML serialization. Afterwards the MBL_ control attributes
' are stripped, elements with empty key fields are dropped, and the template document is released,
' so PreProcessedXML must be set again before each ProcessXML call.
Imports System.Xml.Serialization
Imports System.Xml
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports GalnoRix.Intergration
Imports System.Reflection
Imports System.Linq

''' <summary>
''' For XML serialization the template travels through PreProcessedXML, while ProcessedXML is
''' excluded by XmlIgnore.
''' </summary>
<Serializable()> Public Class claHTTPPostData

    ''' <summary>
    ''' Delimiter for post-variable references: an attribute value wrapped as $name$ is resolved,
    ''' not copied; the substring code starts at index 1, so the marker is assumed to be one
    ''' character.
    ''' </summary>
    Private sObjMarker As String = "$"
    Private xPreProcessedXML As New XmlDocument
    Private sProcessedXML As String
    Public lValidationErrors As List(Of String)
    Public Property PreProcessedXML() As XmlDocument
        Get
            Return xPreProcessedXML
        End Get
        Set(ByVal value As XmlDocument)
            xPreProcessedXML = value
        End Set
    End Property
    <XmlIgnore()> Public Property ProcessedXML() As String
        Get
            Return sProcessedXML
        End Get
        Set(ByVal value As String)
            sProcessedXML = value
        End Set
    End Property
    ''' <summary>
    ''' Returns True on success; any exception raised while processing shows a message box and makes
    ''' it return False.
    ''' </summary>
    Public Function ProcessXML(ByRef oClientInfo As GalnoRix.Intergration.ClientInformation, ByRef Settings As claSettings, ByRef oLog As claLogger) As Boolean
        Dim xProcessedXML As New XmlDocument
        Dim bRemoveElement As Boolean = False
        Dim iRepeatCount As Integer = 0
        Dim iCurrentRepeatingObjectNumber As Integer = 0
        Dim lKeyFields As List(Of String)
        oLog.logLine("*** Proccessing Pre Population Template XML file.", 0)
        Dim oNodeColumn As XmlElement
        Dim newXMLElement As XmlElement
        Dim newXMLAttribute As XmlAttribute
        Dim oElementRepeatNode As XmlNode
        Dim oAtts As XmlNodeList
        Dim xElementList As XmlNodeList
        Try
            ' Every element below and including the root, in document order, so a parent is
            ' handled before its descendants.
            xElementList = Me.xPreProcessedXML.DocumentElement.SelectNodes("//*")
            ' The list is materialised before the loop, so clones appended during the loop are not
            ' visited again.
            For Each oNodeColumn In xElementList.Cast(Of XmlElement)().ToList()
                oElementRepeatNode = oNodeColumn.SelectSingleNode("@MBL_REPEAT")
                If Not oElementRepeatNode Is Nothing Then
                    ' The repeat count comes either from a post variable ($name$) or from a
                    ' literal number; an empty or non-numeric result makes CInt throw, which
                    ' aborts the whole call through the Catch.
                    If oElementRepeatNode.Value.StartsWith("$") And oElementRepeatNode.Value.EndsWith("$") Then
                        'get post var
                        iRepeatCount = CInt(Me.getPostVar(oElementRepeatNode.Value.Substring(1, oElementRepeatNode.Value.Length - 2), oClientInfo, Settings, oLog))
                    Else
                        'get object count or convert string as int
                        iRepeatCount = CInt(oElementRepeatNode.Value)
                    End If

                    ' A count of 0 or 1 makes no clones. Example: MBL_REPEAT="3" leaves the
                    ' original as repetition 1 and adds clones numbered 2 and 3.
                    If iRepeatCount > 1 Then
                        For iCurrentRepeatingObjectNumber = 2 To iRepeatCount
                            ' Cloning happens before the original's attributes are resolved, so
                            ' each clone still holds the raw $name$ references and resolves them
                            ' with its own repetition number.
                            newXMLElement = oNodeColumn.CloneNode(True)
                            oAtts = newXMLElement.SelectNodes("@*")
                            oLog.logLine("Processing pre-population XML element: " & newXMLElement.Name & "(" & iCurrentRepeatingObjectNumber.ToString & ")", 0)
                            ' Only the clone's own attributes are resolved here; descendants
                            ' copied by the deep clone keep the values they had when it was
                            ' cloned.
                            ProcessNodeList(oAtts, oClientInfo, Settings, oLog, iCurrentRepeatingObjectNumber)
                            ' Clones go to the end of the parent's child list, after any later
                            ' siblings of the original.
                            oNodeColumn.ParentNode.AppendChild(newXMLElement)
                        Next
                    End If
                End If

                oAtts = oNodeColumn.SelectNodes("@*")
                oLog.logLine("Processing pre-population XML element: " & oNodeColumn.Name & "(1)", 0)
                ' The original element is resolved last, as repetition 1.
                ProcessNodeList(oAtts, oClientInfo, Settings, oLog, 1)
            Next
            'Remove MBL atts
            oLog.logLine("Removing MBL attributes.", 1)
            ' Runs after all values are filled, so MBL_KEYFIELDS checks see the resolved attribute
            ' values.
            oAtts = Me.xPreProcessedXML.DocumentElement.SelectNodes("//@*[starts-with(local-name(),'MBL_')]")
            If Settings.Debug Then
                ' Debug snapshot of the filled template before key-field pruning and attribute
                ' removal.
                Me.xPreProcessedXML.Save(Settings.LogDirectory & "\HTTPPost_PreCleanup.xml")
            End If
            For Each newXMLAttribute In oAtts
                Select Case newXMLAttribute.Name
                    Case "MBL_KEYFIELDS"
                        'check if all required fields are present and remove all other sibling elements
                        Dim aValidationElements() As String = newXMLAttribute.Value.Split(";")
                        Dim sKeyFieldName As String
                        lKeyFields = New List(Of String)
                        For Each sKeyFieldName In aValidationElements
                            lKeyFields.Add(sKeyFieldName.ToUpper)
                        Next
                        For Each oAtt As XmlAttribute In newXMLAttribute.OwnerElement.SelectNodes("@*")
                            ' Names are compared case-insensitively; only an exactly empty value
                            ' counts as missing.
                            If lKeyFields.Contains(oAtt.Name.ToUpper) And oAtt.Value = String.Empty Then
                                oLog.logLine("A key attribute: " & oAtt.Name & " of element: " & newXMLAttribute.OwnerElement.Name & " is missing. Removing element.", 1)
                                ' A second empty key field on the same element finds it already
                                ' detached, with no parent.
                                If Not newXMLAttribute.OwnerElement.ParentNode Is Nothing Then
                                    newXMLAttribute.OwnerElement.ParentNode.RemoveChild(newXMLAttribute.OwnerElement)
                                Else
                                    oLog.logLine("The element has already been removed.", 1)
                                End If
                            End If
                        Next
                End Select
                ' Each MBL_ attribute is removed whether or not its element survived, so no
                ' control attribute reaches the output of a kept element.
                If Not newXMLAttribute.OwnerElement Is Nothing Then
                    newXMLAttribute.OwnerElement.RemoveAttributeNode(newXMLAttribute)
                End If

            Next
            If Settings.Debug Then
                Me.xPreProcessedXML.Save(Settings.LogDirectory & "\HTTPPost.xml")
            End If
            ' The result is read only from ProcessedXML, because the template is cleared in
            ' Finally.
            Me.sProcessedXML = xPreProcessedXML.OuterXml


        Catch ex As Exception
            ' Blocks on a message box, which needs an interactive session.
            MsgBox("ERROR: " & ex.Message)
            Return False
        Finally
            newXMLAttribute = Nothing
            ' Runs on both success and failure: PreProcessedXML is Nothing afterwards, and a
            ' second call without a new template fails on DocumentElement and returns False.
            Me.xPreProcessedXML = Nothing
            oAtts = Nothing
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Overwrites each attribute value in place inside the template document; no value is returned.
    ''' </summary>
    Private Function ProcessNodeList(ByRef xnl As XmlNodeList, ByRef oClientInfo As GalnoRix.Intergration.ClientInformation, ByRef Settings As claSettings, ByRef oLog As claLogger, Optional ByVal iElementRepetition As Integer = 1)
        'processes every item in the attributes and elements lists. The "parent" object is the Web form object (ClientInfo etc)
        Dim sPostVariableName As String
        Dim sPostValue As String
        Dim sNodeValue As String
        oLog.logLine("Processing all @ (Attribute) nodes.", 1)
        For Each oNode In xnl
            sPostValue = String.Empty
            sNodeValue = oNode.Value
            'Choose data source for pre-population
            'check if it is an object reference
            If sNodeValue.StartsWith(sObjMarker) And sNodeValue.EndsWith(sObjMarker) Then
                'Get PostVars
                sPostVariableName = sNodeValue.Substring(1, sNodeValue.Length - sObjMarker.Length * 2)
                oLog.logLine("Found PostVar reference: " & sPostVariableName, 0)
                sPostValue = getPostVar(sPostVariableName, oClientInfo, Settings, oLog, iElementRepetition)
                oLog.logLine("PostVar final value is: " & sPostValue, 0)
            Else
                'Use Template Data
                sPostValue = sNodeValue
            End If
            ' An unresolved reference becomes an empty string; the upper-case setting applies to
            ' literal template values as well as resolved ones.
            If sPostValue Is Nothing Then
                sPostValue = String.Empty
            Else
                If Settings.ForceUpperCaseOutput = True Then
                    sPostValue = sPostValue.ToUpper
                End If
            End If
            oNode.Value = sPostValue
        Next

    End Function
    ''' <summary>
    ''' Shared with MatchChoiceList, which List.Find calls with only the item, so it must be set
    ''' before each Find.
    ''' </summary>
    Private sArrayMatchValue As String
    ''' <summary>
    ''' Case-insensitive match of a valid-choice list's name against sArrayMatchValue.
    ''' </summary>
    Private Function MatchChoiceList(ByVal oMatch As ValidChoiceList) As Boolean
        If oMatch.Name.ToUpper = sArrayMatchValue.ToUpper Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The XPath is evaluated from the document element; InnerText joins all descendant text, and
    ''' an empty string stands for no match.
    ''' </summary>
    Private Function retrievePropertyString(ByRef xdata As XmlDocument, ByVal xPath As String) As String
        Dim oNode As XmlNode = xdata.DocumentElement.SelectSingleNode(xPath)
        If Not oNode Is Nothing Then
            Return oNode.InnerText
        End If
        Return String.Empty
    End Function
    ''' <summary>
    ''' Converts the reflected value to a string; a Nothing result gives an empty string, and a
    ''' failure, such as a Nothing partway along the path, is logged and also gives an empty string.
    ''' </summary>
    Private Function getNestedPropertyString(ByVal sObjectPath As String, ByRef oParent As Object, ByRef oLog As claLogger) As String
        Try
            Dim oResult As String
            oResult = Me.getNestedObject(sObjectPath, oParent, oLog)
            If oResult Is Nothing Then
                oResult = String.Empty
            End If
            Return oResult
        Catch ex As Exception
            oLog.logLine("Error getting nested object property " & sObjectPath & " as string value: " & ex.Message, 0)
            Return String.Empty
        End Try
    End Function
    ''' <summary>
    ''' Walks a dot-separated property path one segment per recursive call. Example:
    ''' "Drivers.Item[2].Name" reads Drivers, takes element index 1 of that collection, then reads
    ''' Name. A failing middle segment returns an empty string, while a failing last segment returns
    ''' Nothing.
    ''' </summary>
    Private Function getNestedObject(ByVal sObjectPath As String, ByRef oParent As Object, ByRef oLog As claLogger) As Object
        Dim myParent As Object
        Dim myType As Type
        Dim myPropInfo As PropertyInfo
        Dim oResult As Object
        myParent = oParent
        myType = myParent.GetType
        Dim sCurrentPathItem As String
        Dim sItemNumber As String = String.Empty
        Dim iItemIndex As Integer = 0
        Dim bIsArray As Boolean = False
        If sObjectPath.Contains(".") Then

            sCurrentPathItem = sObjectPath.Substring(0, sObjectPath.IndexOf("."))
            ' Only non-last segments may carry an index; it is 1-based, so "[1]" selects Item(0).
            If sCurrentPathItem.EndsWith("]") Then
                bIsArray = True
                sItemNumber = sCurrentPathItem.Substring(sCurrentPathItem.IndexOf("[") + 1, (sCurrentPathItem.IndexOf("]") - sCurrentPathItem.IndexOf("[")) - 1)
                iItemIndex = Integer.Parse(sItemNumber) - 1
            End If
            ' The index applies to the current object itself, which must implement the non-generic
            ' ICollection; the text before the bracket is not looked up.
            If bIsArray And Not myParent.GetType.GetInterface("ICollection", True) Is Nothing Then
                'get array item
                Dim myCollection As Object
                Try
                    myCollection = myParent
                    ' Late-bound Count and Item; an index past the end returns an empty string
                    ' rather than throwing.
                    If iItemIndex + 1 > myCollection.Count Then
                        Return String.Empty
                    Else
                        myParent = myCollection.Item(iItemIndex)
                    End If

                Catch ex As Exception
                    Return String.Empty

                End Try
            Else
                'get property of parent
                Try
                    ' A missing property gives Nothing from GetProperty, so GetValue throws and
                    ' the segment yields an empty string.
                    myPropInfo = myType.GetProperty(sCurrentPathItem)
                    myParent = myPropInfo.GetValue(myParent, Nothing)
                Catch ex As Exception
                    Return ""
                End Try
            End If
            'remove current path item
            sObjectPath = sObjectPath.Substring(sObjectPath.IndexOf(".") + 1)
            'if path has more names then go deeper into the tree
            Return getNestedObject(sObjectPath, myParent, oLog)
        Else
            'last item in path
            sCurrentPathItem = sObjectPath
            Try
                ' The last segment is always a plain property name; a trailing "[n]" is not
                ' treated as an index here.
                oResult = myType.GetProperty(sCurrentPathItem).GetValue(myParent, Nothing)
                Return oResult
            Catch ex As Exception
                Return Nothing

            End Try
        End If

        Return oResult

    End Function
    ''' <summary>
    ''' Returns an empty string when no post variable has this name. Otherwise the instructions act
    ''' as a pipeline: each one reads or replaces sValue, starting from empty, and the value left
    ''' after the last one is returned.
    ''' </summary>
    Private Function getPostVar(ByVal sPostVariableName As String, ByRef oParent As GalnoRix.Intergration.ClientInformation, ByRef Settings As claSettings, ByRef oLog As claLogger, Optional ByVal iElementRepetition As Integer = 1) As String
        'check if posted var has childstring or matchstring tags and replace with 
        'value from post collection and compare to related item
        Dim sValue As String = String.Empty
        Dim sNestedString As String = String.Empty
        Dim bTreeRoot As Boolean = False
        Dim xData As XmlDocument
        Dim oProcessingInstruction As claProcessingInstruction
        Dim iItemIndex As Integer
        Dim oCurrentPostVar As claPostVar
        Dim sObjectValue As String = String.Empty
        Dim sPostXMLData As String = String.Empty
        'find PostVar
        Dim oPostVarMatch As New PostVarMatch(sPostVariableName)
        oCurrentPostVar = Settings.PostVars.Find(AddressOf oPostVarMatch.MatchPostVar)
        If Not oCurrentPostVar Is Nothing Then
            'loop through processing instructions 

            For Each oProcessingInstruction In oCurrentPostVar.ProcessingInstructions
                ' Works on a copy, so the $name$ substitution below never changes the instruction
                ' held in the settings.
                Dim oPI As New claProcessingInstruction
                oPI.Instruction = oProcessingInstruction.Instruction
                oPI.Data = oProcessingInstruction.Data
                Dim oDataPostVarMatch As PostVarMatch
                If Not (oPI.Data Is Nothing) Then
                    ' Exactly two markers in Data mean one embedded reference, which is resolved
                    ' recursively with the same repetition number and spliced in. Example:
                    ' "Drivers.Item[$DriverNo$].Name" with DriverNo giving "2" becomes
                    ' "Drivers.Item[2].Name".
                    If oPI.Data.Split(sObjMarker).Length = 3 Then
                        Dim sDataPostVarName As String
                        sDataPostVarName = oPI.Data.Split(sObjMarker)(1)
                        Dim sDataPostVarValue As String = String.Empty
                        oDataPostVarMatch = New PostVarMatch(sDataPostVarName)
                        oCurrentPostVar = Settings.PostVars.Find(AddressOf oDataPostVarMatch.MatchPostVar)
                        If Not Settings.PostVars.Find(AddressOf oPostVarMatch.MatchPostVar) Is Nothing Then
                            oPI.Data = oPI.Data.Split(sObjMarker)(0) & getPostVar(sDataPostVarName, oParent, Settings, oLog, iElementRepetition) & oPI.Data.Split(sObjMarker)(2)
                        End If
                        oDataPostVarMatch = Nothing
                    End If


                End If
                'process based on instruction
                Select Case oPI.Instruction
                    Case "ELEMENT_REPEAT_COUNTER"
                        oLog.logLine("Matched Element Repetition Number Counter instruction.", 1)
                        oLog.logLine("Current repeating element counter value is: " & iElementRepetition.ToString, 2)
                        ' Example: while the second clone is filled this gives "2", and while the
                        ' original is filled it gives "1".
                        sValue = iElementRepetition.ToString
                    Case "OBJECT_COUNT"
                        oLog.logLine("Matched Collection Count instruction.", 1)
                        Try


                            ' Returns at once, skipping any later instructions, as do the
                            ' collection branch below.
                            If oPI.Data.ToUpper = "MBLPRODUCTS" Then
                                Return Settings.LinkTypes.Count.ToString
                            End If

                            Dim oCollection As Object = getNestedObject(oPI.Data, oParent, oLog)
                            ' A non-collection gives "0" and processing continues; a Nothing
                            ' result throws here and is also turned into "0" by the Catch.
                            If Not oCollection.GetType.GetInterface("ICollection", True) Is Nothing Then
                                Return oCollection.Count.ToString
                            Else
                                sValue = "0"
                            End If
                            oCollection = Nothing

                        Catch ex As Exception
                            oLog.logLine("Error counting child objects of collection " & oPI.Instruction & ": " & ex.Message, 0)
                            sValue = "0"
                        End Try
                    Case "OBJECT_VALUE"
                        oLog.logLine("Matched Object Value instruction.", 1)
                        Try
                            ' Example: "MBLInsuranceType[2]" gives the name of the second link
                            ' type's eInsuranceType; a number above the count or a non-number
                            ' gives an empty string, and 0 throws and is caught as empty.
                            If oPI.Data.StartsWith("MBLInsuranceType") Then
                                Dim sInsuranceTypeNumber As String = oPI.Data.Split(New Char() {"["c, "]"c})(1)
                                Dim rInsuranceTypeNumber As Integer
                                If Integer.TryParse(sInsuranceTypeNumber, rInsuranceTypeNumber) Then
                                    If rInsuranceTypeNumber <= Settings.LinkTypes.Count Then
                                        sValue = Settings.LinkTypes.Item(rInsuranceTypeNumber - 1).eInsuranceType.ToString
                                    Else
                                        sValue = String.Empty
                                    End If
                                Else
                                    sValue = String.Empty
                                End If
                            Else
                                ' A slash selects XPath over the XML serialization of the client
                                ' object instead of reflection.
                                If oPI.Data.Contains("/") Then
                                    oLog.logLine("Retrieving value of " & oPI.Data & " from XML view", 1)
                                    ' The serialization is built at most once per getPostVar call
                                    ' and reused by later XPath instructions in the same call.
                                    If sPostXMLData = String.Empty Then
                                        xData = New XmlDocument
                                        sPostXMLData = SerializeObject(oParent, oParent.GetType())
                                        xData.LoadXml(sPostXMLData.Trim)
                                        If Settings.Debug Then
                                            xData.Save(Settings.LogDirectory & "\VarXML.xml")
                                        End If
                                    End If
                                    sValue = retrievePropertyString(xData, oPI.Data)
                                Else
                                    sValue = getNestedPropertyString(oPI.Data, oParent, oLog)

                                End If
                            End If
                        Catch ex As Exception
                            oLog.logLine("Error accessing object value " & ex.Message, 2)
                            sValue = String.Empty
                        End Try
                    Case "NULL_IF_OBJECT_NULL"
                        oLog.logLine("Matched Null if Object Reference is Null instruction.", 1)
                        ' Leaves sValue unchanged when the referenced property has a value, and
                        ' blanks it otherwise.
                        sObjectValue = getNestedPropertyString(oPI.Data, oParent, oLog)
                        If sObjectValue = String.Empty Then
                            sValue = String.Empty
                        End If

                    Case "COPY_OBJECT_IF_NULL"
                        oLog.logLine("Matched Copy Object value if current Value is Null instruction.", 1)
                        ' Acts as a fallback: the object value is copied only if earlier
                        ' instructions left the value empty.
                        If sValue = String.Empty Then
                            Try
                                sObjectValue = getNestedPropertyString(oPI.Data, oParent, oLog)
                                sValue = sObjectValue
                            Catch ex As Exception
                                oLog.logLine("Error accessing object value " & ex.Message, 2)
                            End Try
                        End If
                    Case "VALID_CHOICE"
                        'searches for a valid choice in data
                        oLog.logLine("Matched Valid Choice instruction.", 1)
                        sArrayMatchValue = oPI.Data
                        ' The value is upper-cased before the membership test; a missing list also
                        ' blanks the value.
                        Dim oList As ValidChoiceList = Settings.ValidChoiceLists.Find(AddressOf MatchChoiceList)
                        If oList Is Nothing OrElse Not oList.Choices.Contains(sValue.ToUpper) Then
                            oLog.logLine("Value " & sValue & " does not match a valid choice.", 2)
                            sValue = String.Empty
                            oList = Nothing
                        Else
                            oLog.logLine("Value " & sValue & " is a valid choice.", 2)
                        End If
                        oList = Nothing
                    Case "FIRST_WORD"
                        oLog.logLine("Matched First Word instruction.", 1)
                        ' Example: "John Paul Smith" becomes "John"; text without a space is kept
                        ' whole.
                        sValue = sValue.Split(" ")(0)
                    Case "MIDDLE_INITIAL"
                        oLog.logLine("Matched Middle Initial instruction.", 1)
                        ' Requires a space with at least one character after it. Example: "John
                        ' Paul Smith" gives "P", while "John" gives an empty string.
                        If sValue.Contains(" ") AndAlso sValue.Length - (sValue.IndexOf(" ") + 1) > 0 Then
                            sValue = sValue.Split(" ")(1).Substring(0, 1)
                        Else
                            oLog.logLine("Cannot retrieve middle initial from " & sValue, 2)
                            sValue = ""
                        End If
                    Case "FORMAT_DATE"
                        oLog.logLine("Matched Format Date instruction.", 1)
                        ' Data is a .NET date format string, for example yyyyMMdd for eight
                        ' digits; an unparseable value is left unchanged.
                        If IsDate(sValue) Then
                            Dim dDate As Date = Date.Parse(sValue)
                            sValue = dDate.ToString(oPI.Data)
                        Else
                            oLog.logLine(sValue & " is not a valid date format.", 2)

                        End If
                    Case "MATCH_REG_EX"
                        oLog.logLine("Matched Validate to Regular Expression instruction.", 1)
                        Try
                            ' IsMatch finds the pattern anywhere unless it is anchored; a
                            ' non-match or an invalid pattern blanks the value.
                            If Not System.Text.RegularExpressions.Regex.IsMatch(sValue, oPI.Data) Then
                                oLog.logLine(sValue & " does not match the regular expression " & oPI.Data, 2)
                                sValue = String.Empty
                            End If
                        Catch ex As Exception
                            oLog.logLine("Error in regular expression " & ex.Message, 2)
                            sValue = String.Empty
                        End Try

                    Case "NUMERIC_ONLY"
                        oLog.logLine("Matched Numeric Characters Only instruction.", 1)
                        ' Example: "AB-12 3" becomes "123".
                        sValue = Regex.Replace(sValue, "[^0-9]", "")
                    Case "FIRST_CHARACTER"
                        oLog.logLine("Matched First Character instruction.", 1)
                        If sValue.Length > 0 Then
                            sValue = sValue.Substring(0, 1)
                        Else
                            oLog.logLine("Cannot access first character - value is of zero length", 2)
                        End If
                    Case "MAX_LENGTH"
                        oLog.logLine("Matched Maximum Length instruction.", 1)
                        ' Data must be an integer. Example: with Data "5", "Johnson" becomes
                        ' "Johns".
                        If sValue.Length > Integer.Parse(oPI.Data) Then
                            oLog.logLine("Value exceeds maximum length. Truncating to " & oPI.Data & " characters.", 2)
                            sValue = sValue.Substring(0, Integer.Parse(oPI.Data))
                        End If
                    Case "TRANSLATE"
                        oLog.logLine("Matched Translation instruction.", 1)
                        sValue = Settings.Translate(sValue, oPI.Data)
                    Case "BOOL_YN"
                        oLog.logLine("Matched Boolean Yes No instruction.", 1)
                        ' Depends only on Data, not on the current value, so Data usually carries
                        ' a $name$ reference resolved above: "1" gives Y, and anything else gives
                        ' N.
                        If oPI.Data = "1" Then
                            sValue = "Y"
                        Else
                            sValue = "N"
                        End If
                End Select
                oPI = Nothing
                If sValue = String.Empty Then
                    oLog.logLine("Post instruction value is not set.", 2)
                Else
                    oLog.logLine("Post instruction value: " & sValue, 2)
                End If
            Next
        End If
        oPostVarMatch = Nothing
        ' Instruction names that match no case leave the value as it was.
        Return sValue

    End Function
    ''' <summary>
    ''' Serializes with XmlSerializer for the given runtime type; any failure gives an empty string,
    ''' which makes the caller's LoadXml throw and the OBJECT_VALUE instruction yield an empty
    ''' value.
    ''' </summary>
    Private Function SerializeObject(ByVal objectToSerialize As Object, ByVal ObjectType As Type) As String
        Dim XmlizedString As String = ""
        Try
            Dim x As XmlSerializer = New XmlSerializer(ObjectType)
            Dim memoryStream As New MemoryStream
            ' UTF-8 without a byte-order mark, so the decoded string starts with the XML
            ' declaration and LoadXml accepts it.
            Dim xtw As New XmlTextWriter(memoryStream, New UTF8Encoding(False))
            x.Serialize(xtw, objectToSerialize)
            ' BaseStream is the same MemoryStream, so ToArray returns everything the serializer
            ' wrote.
            memoryStream = xtw.BaseStream
            XmlizedString = UTF8ByteArrayToString(memoryStream.ToArray())
            memoryStream.Close()
            memoryStream = Nothing
            xtw.Close()
            xtw = Nothing
            x = Nothing
        Catch ex As Exception
            Return XmlizedString
        End Try
        Return XmlizedString
    End Function
    Private Function UTF8ByteArrayToString(ByVal characters As Byte()) As String
        Dim encoding As New UTF8Encoding
        Return encoding.GetString(characters)
    End Function
    Private Function StringToUTF8ByteArray(ByVal pXmlString As String) As Byte()
        Dim encoding As New UTF8Encoding
        Return encoding.GetBytes(pXmlString)
    End Function



End Class
