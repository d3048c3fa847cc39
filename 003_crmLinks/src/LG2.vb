' Drives a COM quoting engine, created by class name, to get home insurance quotes and to apply
' for and transmit the resulting business, then stores what comes back against the client. Quote
' and Apply each build an XML request through CreateInputXML, which fills an embedded template
' with mail-merge values, agency login details, the property address and message fields, and saves
' it as lg.xml in the temp folder. The engine writes a response file. GetQuoteData reads that file
' to import application documents and to add one insurance record per quote detail. Client,
' sysData and Address must be set before either public call, since all three are used without
' checks.
Imports crmDBA
Imports System.Xml
Imports System.Xml.XPath
Imports System.Math
Imports System.Xml.Serialization
Imports System.Security


Public Class LG2

    ''' <summary>
    ''' Supplies the stored documents, the joint flag and the document import calls, and must be set
    ''' before Quote or Apply.
    ''' </summary>
    Public Client As Client
    ''' <summary>
    ''' Source of the provider login read by CreateInputXML; it is also handed to the mail merge.
    ''' </summary>
    Public sysData As SystemData
    ''' <summary>
    ''' Its address lines, postcode, build year and bedroom count are written into the request, and
    ''' it is assigned to each imported quote record.
    ''' </summary>
    Public Address As New PropertyDetails
    Public LoanAmountRequired As Long
    Public TermRequired As Byte
    ''' <summary>
    ''' Filled by CreateInputXML from the stored provider login's user name and written, escaped,
    ''' into the [LifeAgency] token.
    ''' </summary>
    Public LifeAgency As String
    ''' <summary>
    ''' Filled from the stored login's password field; a value that begins with "~" is decrypted
    ''' after the tilde is removed.
    ''' </summary>
    Public GIagency As String
    ''' <summary>
    ''' Chooses the [Mode] token: HIC writes "HIC" and any other value writes "PC".
    ''' </summary>
    Public Enum Mode
        HIC
        PC
    End Enum

    'quotestuff
    ' The copy of the stored quote that an apply hands the engine, kept in the temp folder.
    ReadOnly QUOTEFILE As String = DataAccess.getTempFolder & "DQE_Response.xml"
    ''' <summary>
    ''' Stored application response row that Apply finds under the LG_QAT_APPLYXML description; its
    ''' file becomes the engine's output path, so the engine writes over the stored application.
    ''' </summary>
    Dim m_ApplyResponseXML As ClientDataSet.DocumentsRow
    ''' <summary>
    ''' Set from Apply's argument so that GetQuoteData can stamp its Last_Modified_Date after
    ''' replacing an existing application file.
    ''' </summary>
    Dim m_ApplySDFXML As ClientDataSet.DocumentsRow

    'constants
    Private Const QUOTE_ENG As String = "TheKey"


    ''' <summary>
    ''' Runs either an apply or a transmit, chosen by the client's stored documents for the product:
    ''' an LG_QAT_APPLYNBM document switches the message to TRANSMIT, and otherwise the engine's
    ''' Apply call runs. It returns True only after a successful transmit, and every other path
    ''' leaves the default False. TransmitSuccess is set only on that same path.
    ''' </summary>
    Public Function Apply(ByVal mode As LG2.Mode, ByVal ProductID As String, ByVal status As String, ByVal quoteXML As String, ByVal ApplyXML As String, ByRef ApplySDFXML As ClientDataSet.DocumentsRow, ByRef TransmitSuccess As Boolean) As Boolean
        Dim foundApplyXml As Boolean
        Dim InputFile As String = DataAccess.getTempFolder & "lg.xml"
        Dim msgtype As String
        Dim CompleteAppFilename As String
        Dim CompleteAppTransmitFilename As String
        Dim PacID As String
        Dim ApplyResponseFile As String
        'create a temp filename to get the complete app XML into
        CompleteAppFilename = System.IO.Path.GetTempFileName()
        msgtype = "APPLY"

        m_ApplySDFXML = ApplySDFXML
        'Check for existing application
        Dim tmpDocs As DataSet = Client.GetDocsByProduct(ProductID, "", False, True)

        ' The rows are handled in whatever order they come back, and one product may have both an
        ' APPLYXML and an APPLYNBM document.
        For Each app_doc As ClientDataSet.DocumentsRow In tmpDocs.Tables(0).Rows

            Select Case app_doc.Description
                Case "LG_QAT_APPLYXML"
                    foundApplyXml = True

                    m_ApplyResponseXML = app_doc

                    ' If the document fails to load, Apply shows an error and ends with False.
                    If Client.LoadDoc(m_ApplyResponseXML, False) Then
                        ApplyResponseFile = Client.DBsetting.TempFilePath & m_ApplyResponseXML.DocRef & ".xml"
                    Else
                        DataAccess.MsgBox("Error loading apply XML file", MsgBoxStyle.Information, "The Key")
                        Exit Function
                    End If

                    Dim loApplyResponse As XmlDocument

                    loApplyResponse = New XmlDocument
                    ' Clearing the resolver stops the load from fetching any external DTD or
                    ' entity that the file references.
                    loApplyResponse.XmlResolver = Nothing
                    Try
                        loApplyResponse.Load(ApplyResponseFile)
                    Catch ex As Exception
                        DataAccess.MsgBox("Error loading quote XML file", MsgBoxStyle.Information, "The Key")
                        Exit Function
                    End Try

                    ' The stored status and pac_id override the caller's status and supply the
                    ' PacID for the request; when a node is absent, the earlier value stays.
                    Dim ls_QuoteNode As XmlNodeList = loApplyResponse.SelectNodes("qat_response_message/metadata/application_info/status")
                    If Not (ls_QuoteNode Is Nothing) Then
                        If ls_QuoteNode.Count > 0 Then
                            status = ls_QuoteNode.Item(0).InnerText
                        End If
                    End If
                    ls_QuoteNode = loApplyResponse.SelectNodes("qat_response_message/metadata/application_info/pac_id")
                    If Not (ls_QuoteNode Is Nothing) Then
                        If ls_QuoteNode.Count > 0 Then
                            PacID = ls_QuoteNode.Item(0).InnerText
                        End If
                    End If

                    ' The engine will write its result over the stored application file rather
                    ' than the fresh temp file.
                    CompleteAppFilename = ApplyResponseFile
                    'load the quotexml into applyquotexml

                    Dim QuoteRec As ClientDataSet.DocumentsRow

                    ' The original quote must also exist. Its loaded path replaces the caller's
                    ' quoteXML, so CreateInputXML copies that file to QUOTEFILE.
                    QuoteRec = Client.GetDocRec(ProductID, "LG_QAT_QUOTE")
                    If IsNothing(QuoteRec) Then
                        DataAccess.MsgBox("Unable to open part complete application, Orig Quote file not found", MsgBoxStyle.Information, "The Key")
                        Exit Function
                    End If


                    If Client.LoadDoc(QuoteRec, False) = False Then
                        DataAccess.MsgBox("Error loading QuoteXML file", MsgBoxStyle.Information, "The Key")
                        Exit Function
                    End If

                    quoteXML = Client.DBsetting.TempFilePath & QuoteRec.DocRef & ".xml"

                Case "LG_QAT_APPLYNBM"
                    ' Answering No leaves Apply with False before anything is built or sent.
                    If DataAccess.MsgBox("Are you sure you wish to transmit this business?", MsgBoxStyle.YesNo, "The Key") = MsgBoxResult.No Then Exit Function

                    msgtype = "TRANSMIT"
                    If Client.LoadDoc(app_doc, False) Then
                        CompleteAppTransmitFilename = Client.DBsetting.TempFilePath & app_doc.DocRef & ".xml"
                    Else
                        DataAccess.MsgBox("Error loading transmit XML file", MsgBoxStyle.Information, "The Key")
                        Exit Function
                    End If

                Case Else
                    'Not interested in this document

            End Select

        Next

        ' A transmit file path marks the transmit case, and the status sent is forced to COMPLETE
        ' whatever the stored response said.
        If CompleteAppTransmitFilename <> "" Then
            'We are in the transmit bit
            status = "COMPLETE"
        End If

        'create the inputxml
        If Not CreateInputXML(InputFile, mode, ProductID, msgtype, status, quoteXML, ApplyXML, PacID, CompleteAppTransmitFilename) Then
            Apply = False
            Exit Function
        End If

        'create the object
        Dim LGO As Object

        Try
            ' Late-bound COM creation by ProgID; if the engine is not registered, this throws and
            ' Apply ends with False.
            LGO = CreateObject("LegalAndGeneral.QATInterface.QATInterface")
        Catch ex As Exception
            DataAccess.MsgBox("Failed to start L&G, please check it is installed correctly", MsgBoxStyle.Information, "The Key")
            Exit Function
        End Try

        'get the quote
        Try
            ' With no transmit path, the engine writes the application into CompleteAppFilename.
            ' Otherwise Transmit sends the input file, and its Boolean result picks the message
            ' shown.
            If CompleteAppTransmitFilename = "" Then
                LGO.Apply(QUOTE_ENG, InputFile, CompleteAppFilename)
            Else

                If LGO.Transmit(QUOTE_ENG, InputFile) Then
                    DataAccess.MsgBox("The transmission was successful", MsgBoxStyle.Information, "The Key")
                    TransmitSuccess = True
                    ' A successful transmit returns here, so no response file is imported or
                    ' deleted.
                    Return True
                Else
                    ' On a failed transmit, control falls through to the import below, which reads
                    ' CompleteAppFilename.
                    DataAccess.MsgBox("The transmission failed", MsgBoxStyle.Information, "The Key")
                End If
            End If
        Catch ex As Exception
            DataAccess.MsgBox("Failed to start L&G quotes, " + ex.Message, MsgBoxStyle.Information, "The Key")
            Exit Function
        End Try

        'processes the quote XML data into the database
        GetQuoteData(CompleteAppFilename, ProductID, ApplyXML)

        'delete the output file
        Try

            ' GetQuoteData received ApplyXML as existingApp. Only a new application's output is
            ' deleted here, and a failed delete is ignored.
            If ApplyXML = "" Then Kill(CompleteAppFilename)
        Catch ex As Exception
            'may be open elsewhere
        End Try

        'release the object
        LGO = Nothing

    End Function

    ''' <summary>
    ''' Builds the engine request from the embedded QATrequestHIC.xml template by plain string
    ''' replacement of bracketed tokens, parses the result and saves it as lg.xml in the temp
    ''' folder. It returns False when no provider login can be read or when the parsed document has
    ''' no second top-level node. A template that fails to parse after replacement throws to the
    ''' caller.
    ''' </summary>
    Private Function CreateInputXML(ByVal inputFile As String, ByVal mode As LG2.Mode _
    , ByVal ProductID As String, ByVal messageType As String, Optional ByVal applyStatus As String = "" _
    , Optional ByVal quoteXML As String = "", Optional ByVal ApplyXML As String = "", Optional ByVal PacID As String = "" _
    , Optional ByVal transmitXML As String = "") As Boolean

        Dim strInput As String

        Try

            ' Any exception while reading the login shows the setup message and returns False.
            LifeAgency = sysData.GetUserLogin("Legal & General").UserName
            GIagency = sysData.GetUserLogin("Legal & General").LoginPassWord

            ' Only a leading "~" marks an encrypted value: "~abc" decrypts "abc", while "a~bc" is
            ' used as it is.
            If GIagency.IndexOf("~") = 0 Then
                GIagency = crmDBA.EncryptionRC2.StringDecrypt(GIagency.Substring(1, GIagency.Length - 1))
            End If

        Catch ex As Exception
            DataAccess.MsgBox("Unable to start Legal & General, No Legal & General Agency details have been provided for you, this needs to be entered in the user setup area", MsgBoxStyle.Information, "The Key")
            Return False
        End Try
        Dim Doc As XmlDocument
        Dim newDoc As XmlDocument
        Dim Root As XmlNode

        Doc = New XmlDocument
        Doc.XmlResolver = Nothing

        newDoc = New XmlDocument

        strInput = WinAppMiscFunctions.GetEmbeddedString("crmLinks.QATrequestHIC.xml")

        ' [Life_basis] becomes "J" for a joint client and "1" otherwise.
        If Client.isJoint Then
            strInput = strInput.Replace("[Life_basis]", "J")
        Else
            strInput = strInput.Replace("[Life_basis]", "1")
        End If

        Dim mm As New crmDBA.MailMerge(ProductID, sysData, Client)

        strInput = mm.replaceText(strInput, True)

        ' The agency and address values are escaped. The other values go into the XML text as they
        ' are, and if one holds "<" or "&", LoadXml below throws to the caller.
        strInput = strInput.Replace("[LifeAgency]", SecurityElement.Escape(LifeAgency))
        strInput = strInput.Replace("[GIagency]", SecurityElement.Escape(GIagency))
        strInput = strInput.Replace("[messageType]", messageType)
        strInput = strInput.Replace("[ApplyStatus]", applyStatus)
        strInput = strInput.Replace("[ApplyXML]", ApplyXML)
        strInput = strInput.Replace("[Pac_ID]", PacID)
        strInput = strInput.Replace("[transmitXML]", transmitXML)

        ' The quote is copied to the fixed QUOTEFILE path, and that path, not the source path,
        ' goes into the request. The old copy is deleted first, and a failed delete is ignored.
        If quoteXML <> "" Then
            Try
                Kill(QUOTEFILE)
            Catch ex As Exception

            End Try

            FileCopy(quoteXML, QUOTEFILE)
            strInput = strInput.Replace("[QuoteXML]", QUOTEFILE)

        Else
            strInput = strInput.Replace("[QuoteXML]", "")
        End If

        'basic fields
        strInput = strInput.Replace("[MORTGAGEDETAILS.ADDRESS_LINE1]", SecurityElement.Escape(Address.Addr1))
        strInput = strInput.Replace("[MORTGAGEDETAILS.ADDRESS_LINE2]", SecurityElement.Escape(Address.Addr2))
        strInput = strInput.Replace("[MORTGAGEDETAILS.ADDRESS_LINE3]", SecurityElement.Escape(Address.Addr3))
        strInput = strInput.Replace("[MORTGAGEDETAILS.ADDRESS_LINE4]", SecurityElement.Escape(Address.Addr4))

        strInput = strInput.Replace("[MORTGAGEDETAILS.ADDRESS_POSTCODE]", SecurityElement.Escape(Address.AddrPC))
        ' Numeric values go in through ToString and are not escaped.
        strInput = strInput.Replace("[MORTGAGEDETAILS.YEARHOUSEBUILT]", Address.ConstructionYear.ToString)
        strInput = strInput.Replace("[MORTGAGEDETAILS.NUMBEROFBEDROOMS]", Address.NumberBedrooms.ToString)

        If mode = LG2.Mode.HIC Then
            strInput = strInput.Replace("[Mode]", "HIC")
        Else
            strInput = strInput.Replace("[Mode]", "PC")
        End If

        Doc.LoadXml(strInput)

        ' Index 1 takes the second top-level node. If there is no second node, the list returns
        ' Nothing and the check below reports it.
        Root = Doc.ChildNodes(1)

        If IsNothing(Root) Then
            DataAccess.MsgBox("Error loading xml", MsgBoxStyle.Information, "The Key")
            Return False
        End If

        DataAccess.RemoveBlankNodes(Root)
        DataAccess.RemoveBlankNodes(Root)
        DataAccess.RemoveBlankNodes(Root)

        ' Written to the fixed lg.xml path in the temp folder, which is also the path both callers
        ' pass as inputFile.
        Doc.Save(DataAccess.getTempFolder & "lg.xml")

        Return True
    End Function

    ''' <summary>
    ''' Requests a quote by building a QUOTE message with no status, quote, application, pac id or
    ''' transmit values. The engine writes its answer to a fresh temp file, which is imported
    ''' through GetQuoteData with no product id or existing application and then deleted. A failure
    ''' to build the request, create the engine or get the quote ends the call early with a message.
    ''' </summary>
    Public Function Quote(ByVal mode As LG2.Mode, ByVal ProductID As String) As Boolean
        Dim InputFile As String = DataAccess.getTempFolder & "lg.xml"
        Dim OutputFile As String
        If CreateInputXML(InputFile, mode, ProductID, "QUOTE", "", "", "", "", "") = False Then
            Quote = False
            Exit Function
        End If

        'create the object

        Dim LGO As Object

        Try

            LGO = CreateObject("LegalAndGeneral.QATInterface.QATInterface")
        Catch ex As Exception
            DataAccess.MsgBox("Failed to start L&G, please check it is installed correctly", MsgBoxStyle.Information, "The Key")
            Exit Function
        End Try

        'create a temp filename to catch the output data in
        OutputFile = System.IO.Path.GetTempFileName()

        'get the quote
        Try
            LGO.Quote(QUOTE_ENG, InputFile, OutputFile)
        Catch ex As Exception
            DataAccess.MsgBox("Failed to start L&G quotes, " + ex.Message, MsgBoxStyle.Information, "The Key")
            Exit Function
        End Try
        'processes the quote XML data into the database
        GetQuoteData(OutputFile, "", "")

        'delete the output file
        Try
            Kill(OutputFile)
        Catch ex As Exception
            'may be open elsewhere
        End Try

        'release the object
        LGO = Nothing
    End Function

    ''' <summary>
    ''' Wraps an amount as an LG_QAT.MonetaryAmount with only Value set.
    ''' </summary>
    Function GetMoney(ByVal amount As Double) As LG_QAT.MonetaryAmount
        Dim amt As New LG_QAT.MonetaryAmount
        amt.Value = amount
        Return amt
    End Function
    ''' <summary>
    ''' Reads an engine response file and stores its results: application documents go into the
    ''' client's file for productID, and each hic_detail node becomes one insurance record. When
    ''' existingApp is set, it is the path of a stored application that the new apply_sdf file
    ''' replaces; when it is empty, the SDF and the response itself are imported as new documents. A
    ''' file that fails to load shows a message, and nothing is stored.
    ''' </summary>
    Sub GetQuoteData(ByVal filename As String, Optional ByVal productID As String = "", Optional ByVal existingApp As String = "")
        'loads the qat quote xml file OK
        Dim doc As New XmlDocument
        Dim child As XmlNode

        Dim QuoteFileName, QuoteDataFile As String

        doc.XmlResolver = Nothing
        Try
            doc.Load(filename)
        Catch ex As Exception
            DataAccess.MsgBox("Error loading quote file", MsgBoxStyle.Information, "The Key")
            Exit Sub
        End Try

        ' quote_pdf and quote_xml hold file paths that are copied onto every quote record; a
        ' missing node leaves its variable as Nothing.
        Dim ls_QuoteNode As XmlNodeList = doc.SelectNodes("qat_response_message/quote/quote_pdf")

        If Not (ls_QuoteNode Is Nothing) Then

            If ls_QuoteNode.Count > 0 Then

                QuoteFileName = ls_QuoteNode.Item(0).InnerText

            End If
        End If

        ls_QuoteNode = doc.SelectNodes("qat_response_message/quote/quote_xml")


        If Not (ls_QuoteNode Is Nothing) Then

            If ls_QuoteNode.Count > 0 Then

                QuoteDataFile = ls_QuoteNode.Item(0).InnerText

            End If
        End If

        'application data      
        ls_QuoteNode = doc.SelectNodes("qat_response_message/metadata/application_info")

        ' Application handling runs only when the response carries application_info; a plain quote
        ' response skips it.
        If Not (ls_QuoteNode Is Nothing) Then

            If ls_QuoteNode.Count > 0 Then

                Dim ApplyXML As String = String.Empty
                Dim SDFXML As String

                ls_QuoteNode = doc.SelectNodes("qat_response_message/application/apply_sdf")

                If Not (ls_QuoteNode Is Nothing) Then

                    If ls_QuoteNode.Count > 0 Then

                        SDFXML = ls_QuoteNode.Item(0).InnerText

                    End If
                End If

                ls_QuoteNode = doc.SelectNodes("qat_response_message/application/apply_nbm")

                If Not (ls_QuoteNode Is Nothing) Then

                    If ls_QuoteNode.Count > 0 Then

                        ApplyXML = ls_QuoteNode.Item(0).InnerText

                    End If
                End If

                ' For a new application, the SDF file gets an .xml extension, for example
                ' C:\t\a.sdf becomes C:\t\a.xml. Any file already at that name is deleted first so
                ' that Rename can succeed. The response file is renamed the same way, and then
                ' both files are imported.
                If existingApp = "" Then
                    'rename SDFXML as XML
                    Try
                        Kill(System.IO.Path.ChangeExtension(SDFXML, "xml"))
                    Catch

                    End Try
                    Rename(SDFXML, System.IO.Path.ChangeExtension(SDFXML, "xml"))
                    SDFXML = System.IO.Path.ChangeExtension(SDFXML, "xml")
                    'rename quoteXML as XML
                    Rename(filename, System.IO.Path.ChangeExtension(filename, "xml"))
                    filename = System.IO.Path.ChangeExtension(filename, "xml")

                    Client.ImportDoc(SDFXML, "LG_QAT_APPLYSDF", productID, "", False, Date.MinValue)
                    Client.ImportDoc(filename, "LG_QAT_APPLYXML", productID, "", False, Date.MinValue)
                Else
                    ' For an existing application, the new SDF replaces the stored file at
                    ' existingApp, and the row held in m_ApplySDFXML gets the current time as its
                    ' modified date. With no SDF in the response, nothing changes here.
                    If SDFXML <> "" Then
                        Try
                            Kill(existingApp)
                        Catch

                        End Try
                        Rename(SDFXML, existingApp)
                        m_ApplySDFXML.Last_Modified_Date = Now
                    End If

                End If

                ' An apply_nbm file is imported as LG_QAT_APPLYNBM, the document whose presence
                ' makes the next Apply run a transmit.
                If ApplyXML <> "" Then
                    Client.ImportDoc(ApplyXML, "LG_QAT_APPLYNBM", productID, "", False, Date.MinValue)
                End If
            End If

        End If

        Dim QuoteCount As Integer
        Dim Notes As String

        'start quote performance data processing
        ls_QuoteNode = doc.SelectNodes("qat_response_message/quote/management_information/hic_detail")

        ' One NewBCrecord is built per hic_detail node. Child order does not matter, and child
        ' names not listed below are ignored.
        If Not (ls_QuoteNode Is Nothing) Then

            For Each l_XMLNode As XmlNode In ls_QuoteNode

                Dim NBCrecord As New NewBCrecord
                ' Notes is reset for each record so that a yearly premium does not carry over to
                ' the next quote.
                Notes = Nothing

                With NBCrecord
                    .Provider = "Legal & General"
                    .QuoteDescription = "L&G HIC Quote"
                    .filename = QuoteFileName
                    .QuoteDataFile = QuoteDataFile
                    .QuoteDataEngine = "LG_QAT_QUOTE"
                    .Address = Address
                    For Each child In l_XMLNode.ChildNodes
                        'allocate the variables accordingly
                        Select Case child.Name
                            Case Is = "buildings_cover"
                                ' A flag is True only for the exact text "Yes"; "yes" or "Y" give
                                ' False.
                                .buildings_cover = (child.InnerText = "Yes")
                            Case Is = "contents_cover"
                                .contents_cover = (child.InnerText = "Yes")
                            Case Is = "buildings_accidental_damage"
                                .buildings_accidental_damage = (child.InnerText = "Yes")
                            Case Is = "buildings_sum_assured"
                                ' CLng and CDbl throw on text that is not numeric. That ends the
                                ' sub and reaches the caller, and records added earlier stay
                                ' added.
                                .buildings_sum_assured = CLng(child.InnerText)
                            Case Is = "contents_sum_assured"
                                .contents_sum_assured = CLng(child.InnerText)
                            Case Is = "family_legal_protection_cover"
                                .family_legal_protection_cover = child.InnerText = "Yes"

                            Case Is = "total_premium_monthly"
                                ' The monthly total becomes the premium with frequency "M"; for
                                ' example, "20.50" stores 20.5.
                                .premium = CDbl(child.InnerText)
                                .premiumFeq = "M"
                            Case Is = "total_premium_yearly"
                                ' The yearly total is kept only as text: 246 gives "Total premium
                                ' yearly £246".
                                Notes &= "Total premium yearly £" & child.InnerText
                        End Select
                    Next
                    .Notes = Notes
                End With
                ' Each record is added as soon as it is built, so QuoteCount equals the number of
                ' records added.
                Client.AddBCInsurance(NBCrecord)
                QuoteCount += 1
            Next

        End If


        ' No message appears when no hic_detail node was found.
        If QuoteCount > 0 Then
            DataAccess.MsgBox(QuoteCount & " Product(s) added to client file", MsgBoxStyle.OkOnly, "Quote Import")
        End If
    End Sub

End Class
