' Runs an external broker program for one CRM client case and brings its results back into the
' client record. Start stores the client and the original mortgage details and applies defaults
' through AppsTemp. StartMBL then launches the broker executable and blocks on a wait dialog until
' it finishes. Afterwards archived documents are fetched through a COM archiver, and each zip
' becomes one MortgageQuote in QuoteInformation. Insurance quote XML files and an MTE case file
' then add insurance products. Start must run first, because every later step reads the fields it
' sets, and most failures end as LastError text with Start returning False.
Namespace MBLapplication
<Serializable()> _
Public NotInheritable Class Integration
	Implements iMortgageSourcingIntegrationInterface

	''' <summary>
	''' Set by Start and read by every later step: user lookup, product creation and the temp file
	''' path.
	''' </summary>
	Private _ClientData As crmDBA.Client

	''' <summary>
	''' Mortgage details as passed to Start. Each retrieved quote starts as a copy of them, and the
	''' combined buildings/contents product takes its address and property fields from here.
	''' </summary>
	Private _OriginalMortgageDetails As MortgageSourcingInfo
	''' <summary>
	''' Grows by one quote for each archive zip processed. It is only ever added to in this class.
	''' </summary>
	Private _MortgageQuotes As New List(Of MortgageQuote)
	Private ImportRWL As Boolean
	''' <summary>
	''' Starts as Nothing. Some paths replace it and others append, and appending to Nothing yields
	''' just the appended message.
	''' </summary>
	Private _LastError As String

	Public ReadOnly Property QuoteInformation() As System.Collections.Generic.List(Of MortgageQuote) Implements iMortgageSourcingIntegrationInterface.QuoteInformation
		Get
			' Returns the list held in the field, so quotes added after a caller reads this are
			' still seen through that reference.
			QuoteInformation = _MortgageQuotes
		End Get
	End Property

	Public ReadOnly Property LastError() As String Implements iMortgageSourcingIntegrationInterface.LastError
		Get
			LastError = _LastError
		End Get
	End Property

	''' <summary>
	''' dataPath must have no trailing separator, because the relative part begins with a backslash;
	''' C:\MBL gives C:\MBL\toolbox\Update.exe.
	''' </summary>
	Public Shared Function IsInstalled(ByVal dataPath As String) As Boolean
		IsInstalled = IO.File.Exists(dataPath & "\toolbox\Update.exe")
	End Function

	Public Function Start(ByRef ClientData As crmDBA.Client, ByRef MortgageDetails As MortgageSourcingInfo, ByRef LinkInfo As Links) As Boolean Implements iMortgageSourcingIntegrationInterface.Start
		' Both fields are set before the Try because getUserName below reads _ClientData.
		_OriginalMortgageDetails = MortgageDetails
		_ClientData = ClientData
		'Apply the integration specific default settings
		Try
			' The AppsTemp instance is not kept; only its constructor's work matters. Any
			' exception here stops Start before the broker is launched, including the one raised
			' when the user ref has no Users row.
			Dim AppsTempInteg As New AppsTemp(MortgageDetails, ClientData, LinkInfo, getUserName(ClientData.CurrentUserRef), NewClientNextNumerOption(ClientData))
		Catch ex As Exception
			_LastError += "MBL not started " & ex.Message
			Return False
		End Try


		' StartMBL catches its own exceptions and records them in _LastError, so only its Boolean
		' result matters here.
		If StartMBL(LinkInfo, MortgageDetails.ToPropertyDetails) = True Then
			Start = True
		Else
			Start = False
		End If
	End Function

	''' <summary>
	''' The values are 0, 1 and 2. UseExisting shares the value 2 with CreateNewClientKeyNextNumber,
	''' so a Select Case cannot tell them apart.
	''' </summary>
	Public Enum ClientIDOptions
		DontUseClientID
		CreateNewClientBrokerNextNumber
		CreateNewClientKeyNextNumber
		' The name the products screen uses for MTE: a client number from AppsTemp's mteClientID counter,
		' which MTE records on its forms and by which they are found again (MTE.PullBackMTEdata).
		UseExisting = CreateNewClientKeyNextNumber
	End Enum
	''' <summary>
	''' Only the SELNOVAN edition gets CreateNewClientBrokerNextNumber; every other edition gets
	''' DontUseClientID. The result is passed to the AppsTemp constructor.
	''' </summary>
	Private Function NewClientNextNumerOption(ByRef cd As crmDBA.Client) As ClientIDOptions
		Select Case cd.SystemData.UserSettings.GetCDversion
			Case crmDBA.SystemInfo.UserSettings.eCDversion.SELNOVAN
				Return ClientIDOptions.CreateNewClientBrokerNextNumber
			Case Else
				Return ClientIDOptions.DontUseClientID
		End Select
	End Function
	Private Function getUserName(ByVal UserRef As String) As String

		' A typed-dataset FindBy returns Nothing for an unknown key, so the next line then throws,
		' and Start's Try turns that into a False result.
		Dim user As crmDBA.UserData.UsersRow = _ClientData.UserDataDS.Users.FindByUserRef(UserRef)
		Return user.Firstname & " " & user.Surname

	End Function
	Friend Shared Sub Updatebroker(ByVal dataPath As String)
		' Prompts only when userinfo.xml exists and its last-write day of the year differs from
		' today's; if the file is missing, nothing happens.
		If System.IO.File.Exists(dataPath & "\toolbox\userinfo.xml") Then
			Dim fileDate As Date = System.IO.File.GetLastWriteTime(dataPath & "\toolbox\userinfo.xml")
			If fileDate.DayOfYear <> Now.DayOfYear Then
				If crmDBA.DataAccess.MsgBox("Would you like to update Broker", MsgBoxStyle.YesNo, "Update Broker") = MsgBoxResult.Yes Then
					'Change clickonce update To automatic
					SaveSetting("MBL-Toolbox", "Options", "chkShowAuto", "1")
					crmDBA.DataAccess.ShellandWait(dataPath & "\toolbox\Update.exe", "auto")
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Candidates are tried in the order 67, 66, 65, 6 and the first existing file wins. If none
	''' exists, the message is stored in _LastError and also thrown.
	''' </summary>
	Private Function GetMBBROexesFileName(ByVal dataPath As String) As String

		If System.IO.File.Exists(dataPath & "\res\MBBRO67.EXE") Then
			Return dataPath & "\res\MBBRO67.EXE"
		ElseIf System.IO.File.Exists(dataPath & "\res\MBBRO66.EXE") Then
			Return dataPath & "\res\MBBRO66.EXE"
		ElseIf System.IO.File.Exists(dataPath & "\res\MBBRO65.EXE") Then
			Return dataPath & "\res\MBBRO65.EXE"
		ElseIf System.IO.File.Exists(dataPath & "\res\MBBRO6.EXE") Then
			Return dataPath & "\res\MBBRO6.EXE"
		Else
			_LastError = "No MBBRO*.EXE found, Please check Broker is installed."
			Throw New Exception("No MBBRO*.EXE found, Please check Broker is installed.")
		End If

	End Function

	Private Function GetBroversTxtfilesFileName(ByVal dataPath As String) As String

		Dim delimiter As String = vbTab
		Dim brokerId() As String

		' dataPath now ends in \res\, so names read from the list can be appended directly.
		dataPath &= "\res\"

		Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(dataPath & "BROVERS.txt")
			MyReader.SetDelimiters(delimiter)
			'Loop through all fields in the file.
			While Not MyReader.EndOfData
				' Only the first tab-separated field of each row is used, as a file name relative
				' to res. The first row naming an existing file wins, and reaching the end without
				' a match throws.
				brokerId = MyReader.ReadFields
				If System.IO.File.Exists(dataPath & brokerId(0)) Then
					Return dataPath & brokerId(0)
				End If

			End While
		End Using
		Throw New Exception("BROVERS.txt either not found on not containing the correct value for Broker")

	End Function

	Private Function getFilename(ByVal dataPath As String) As String
		Dim BroverstxtFile As String = dataPath & "\res\BROVERS.txt"

		' A BROVERS.txt list takes precedence. If it exists but names no existing file, the fixed
		' MBBRO names are not tried and the list search's exception propagates.
		If System.IO.File.Exists(BroverstxtFile) Then
			getFilename = GetBroversTxtfilesFileName(dataPath)
		Else
			getFilename = GetMBBROexesFileName(dataPath)
		End If
	End Function

	Private Sub LaunchBroker(ByVal dataPath As String)
		Dim MBL_pProcessInfo As New System.Diagnostics.ProcessStartInfo
		Dim MBL_Proc As System.Diagnostics.Process

		MBL_pProcessInfo.WindowStyle = ProcessWindowStyle.Normal
		' Joined by Path.Combine: under Mono a working folder written with backslashes is not found
		' and the broker never starts.
		MBL_pProcessInfo.WorkingDirectory = IO.Path.Combine(dataPath, "res")
		' getFilename may throw, and then no process is started.
		MBL_pProcessInfo.FileName = getFilename(dataPath)

		Dim waitText As String = "Waiting for Mortgage Broker to finish"

		' The broker process is handed to a modal FormWait. This method returns only when that
		' dialog closes, so StartMBL's later steps run after the broker session.
		MBL_Proc = Process.Start(MBL_pProcessInfo)
		Dim w As New FormWait(waitText, MBL_Proc)
		w.ShowDialog()

		w = Nothing

	End Sub

	Private Sub processInsurance(ByVal holder As GalnoRix.Intergration.eClientInfoHolderInfo, ByVal AddressData As crmDBA.PropertyDetails)

		' TempFilePath must end with a separator because the pattern is appended directly. Dir
		' returns the first match here, and Dir() with no arguments continues the same search.
		Dim file As String = Dir(_ClientData.DBsetting.TempFilePath & "BrokerInsuranceQuotes*.xml")
		Do Until file = ""
			Dim info As New GalnoRix.Intergration.IntergrationReturnedData
			' A file that fails to load or process is reported in a message box and the loop moves
			' to the next file. Files are not deleted here.
			Try
				info = info.LoadFromXMLfile(Of GalnoRix.Intergration.IntergrationReturnedData)(_ClientData.DBsetting.TempFilePath & file)
				crmLinks.Integrations.PropertyDetails = AddressData
				crmLinks.Integrations.ProcessQuotes(_ClientData, info, holder, Nothing)
			Catch ex As Exception
				crmDBA.DataAccess.MsgBox("Error processing file " & file & vbCrLf & ex.Message, MsgBoxStyle.Information, "The Key")
			End Try
			file = Dir()
		Loop
	End Sub

	Private Function ConvertStringToDouble(ByVal value As String) As Double
		Dim result As Double = 0
		' Non-numeric input, including an empty string, gives 0 instead of throwing: "12.50" gives
		' 12.5 and "n/a" gives 0. Callers treat a result above 0 as a positive amount.
		If IsNumeric(value) Then
			result = CDbl(value)
		End If
		Return result
	End Function

	Private Function StartMBL(ByVal g_links As Links, ByVal AddressData As crmDBA.PropertyDetails) As Boolean

		Try

			' Order matters: update prompt, broker session, document import, insurance files, then
			' the MTE case file. Any unhandled exception skips the rest and returns False.
			Updatebroker(g_links.MBL_datapath)

			'Get the time to allow us to pick up documents after a certain time
			Dim FromDate As DateTime = Now

			' FromDate was captured before the launch, so a name-based archive search covers
			' documents dated from this session onward.
			LaunchBroker(g_links.MBL_datapath)

			' Above 0, the archive is searched by this client ID; 0 or -1 makes it search by the
			' first applicant's name and FromDate.
			Dim ClientID As Integer = getClientId()

			ImportDocuments(ClientID, FromDate)

			SaveSetting("thekey", "BrokerLink", "keyClientRef", "")
			' Uses the first holder from GetHolders(False). If there is none, the indexing throws
			' and StartMBL returns False with that message.
			processInsurance(crmLinks.Integrations.GetHolder(_ClientData.GetHolders(False)(0)), AddressData)
			LegacyAddInsurance(g_links)

			' True means no step threw, not that any document or quote was found.
			Return True
		Catch ex As Exception
			' Replaces any text appended earlier, for example by GetMTEClientID.
			_LastError = ex.Message
			Return False
		End Try


	End Function

	Private Sub LegacyAddInsurance(ByVal g_links As Links)

		' Uses the ClientId found in mte.mdb to build the case file name fss\data\<id>.xml; if
		' that file is absent, no product is created.
		Dim MTEClientID As Integer = GetMTEClientID(g_links)
		Dim Filename As String = g_links.MBL_datapath & "\fss\data\" & MTEClientID & ".xml"
		Dim counter As Integer
		Dim notes As String
		If Dir(Filename) <> "" Then
			Dim t As New TorratixCase
			crmDBA.DataAccess.LoadClass(Filename, t)

			' Only the first HomeInOne element is read; an empty array throws here and StartMBL
			' reports failure.
			Dim homeInOne As TorratixCaseHomeInOne = t.HomeInOne(0)

			' Amounts go through ConvertStringToDouble, so blank or non-numeric text counts as no
			' cover.
			If ConvertStringToDouble(homeInOne.ASUCoverAmount) > 0 Then
				Dim pcaproductRef As String = _ClientData.CreateProduct("Insurance", False, True, "Enquiry")
				_ClientData.CreateInsurance(pcaproductRef)
				Dim product As crmDBA.ClientDataSet.ClientProductsRow = _ClientData.DB.ClientProducts.FindByClientRefID(_ClientData.ClientRef, pcaproductRef)
				Dim insurance As crmDBA.ClientDataSet.InsuranceDetailsRow = _ClientData.DB.InsuranceDetails.FindByClientRefID(_ClientData.ClientRef, pcaproductRef)
				' Commission is created with the fixed figure 120 here and 50 for the
				' buildings/contents product.
				_ClientData.CreateCommission(pcaproductRef, 120, "Indemnity")
				product.Basis = "MPPI"
				' CInt throws on non-numeric text, unlike the guarded conversions below, and that
				' ends StartMBL with False.
				insurance.SumAssured = CInt(homeInOne.ASUPayment)
				product.Provider = "Home In One"
				product.Payment = CDbl(homeInOne.ASUCoverAmount)
				product.Payment_Feq = "M"
				product.Status = "Proposed"
				product.Description = "ASU Split App 1 : " & homeInOne.ASUSplit1

				counter += 1

			End If


			' One product covers both kinds of cover; amounts 20.50 and 12 give a single product
			' with Payment 32.5.
			If ConvertStringToDouble(homeInOne.BuildingsCoverAmount) > 0 Or ConvertStringToDouble(homeInOne.ContentsCoverAmount) > 0 Then
				Dim productRef As String = _ClientData.CreateProduct("Insurance", False, True, "Enquiry")
				_ClientData.CreateInsurance(productRef)
				Dim product As crmDBA.ClientDataSet.ClientProductsRow = _ClientData.DB.ClientProducts.FindByClientRefID(_ClientData.ClientRef, productRef)
				Dim insurance As crmDBA.ClientDataSet.InsuranceDetailsRow = _ClientData.DB.InsuranceDetails.FindByClientRefID(_ClientData.ClientRef, productRef)
				_ClientData.CreateCommission(productRef, 50, "Indemnity")
				If ConvertStringToDouble(homeInOne.BuildingsCoverAmount) > 0 Then
					product.Basis = "Buildings"
					insurance.BuildingsCover = True

					Try
						' A level CInt cannot convert is skipped, and this code leaves the field
						' unset.
						insurance.BuildingsRebuildCost = CInt(homeInOne.BuildingsCoverLevel)
					Catch ex As Exception

					End Try

					' notes starts as Nothing, which &= treats as an empty string.
					notes &= "Buildings Cover Type : " & homeInOne.BuildingsCoverType & vbCrLf
				End If
				If ConvertStringToDouble(homeInOne.ContentsCoverAmount) > 0 Then
					product.Basis = "Contents"
					insurance.ContentsCover = True
					Try
						insurance.ContentsValue = CInt(homeInOne.ContentsCoverLevel)
					Catch ex As Exception

					End Try
					notes &= "Contents Cover Type : " & homeInOne.ContentsCoverType & vbCrLf
					notes &= "Possessions Cover Amount : £" & homeInOne.PossessionsCoverAmount & vbCrLf
				End If

				If ConvertStringToDouble(homeInOne.BuildingsCoverAmount) > 0 Or ConvertStringToDouble(homeInOne.ContentsCoverAmount) > 0 Then
					product.Basis = "Buildings/Contents"
				End If

				product.Provider = "Home In One"
				product.Payment = ConvertStringToDouble(homeInOne.BuildingsCoverAmount) + ConvertStringToDouble(homeInOne.ContentsCoverAmount)
				product.Payment_Feq = "M"
				product.Status = "Proposed"

				insurance.Address_Line1 = _OriginalMortgageDetails.Address_Line1
				insurance.Address_Line2 = _OriginalMortgageDetails.Address_Line2
				insurance.Address_Line3 = _OriginalMortgageDetails.Address_Line3
				insurance.Address_Line4 = _OriginalMortgageDetails.Address_Line4
				insurance.Address_PostCode = _OriginalMortgageDetails.Address_PostCode
				insurance.YearHouseBuilt = _OriginalMortgageDetails.YearHouseBuilt
				insurance.NumberOfBedrooms = _OriginalMortgageDetails.NumberOfBedrooms
				' Underscores in the enum member name become spaces, so a member A_B is stored as
				' "A B".
				insurance.Property_Type = _OriginalMortgageDetails.PropertyType.ToString.Replace("_", " ")

				product.Description = notes

				counter += 1

			End If

		End If

		' counter is 0, 1 or 2: at most one ASU product and one buildings/contents product.
		If counter > 0 Then
			crmDBA.DataAccess.MsgBox(counter & " new insurance product(s) added to client file", MsgBoxStyle.Information, "The Key")
		End If


	End Sub

	Private Function ImportDocuments(ByVal mblClientID As Integer, ByVal FromDate As DateTime) As Boolean

		Dim MBarc As Object
		Try
			' Late-bound COM object. If it cannot be created, the user is told and the function
			' returns False without searching.
			MBarc = CreateObject("MBarcAPI.clsMBarcAPI")
		Catch ex As Exception
			crmDBA.DataAccess.MsgBox("GalnoRix Achiver DLL not found", MsgBoxStyle.Information, "The Key")
			Exit Function
		End Try


		Dim req As New REQUEST
		req.[object] = "ARCHIVER"
		req.action = "search"

		Dim criterias As New CRITERIASType
		req.CRITERIAS = criterias
		criterias.sortorder = SORTORDERType.documentdate
		' The request carries exactly one criterion.
		ReDim criterias.CRITERIA(0)

		Dim criteria1 As New CRITERIASTypeCRITERIA
		' Positive IDs search by client ID. 0 and -1 search by the first applicant's name and add
		' a date window starting at FromDate.
		If mblClientID > 0 Then
			criteria1.param = PARAMNAMEType.clientid
			criteria1.value = mblClientID.ToString
		Else
			criteria1.param = PARAMNAMEType.firstapplicant
			' Reads row 0 of the Client table, so an empty table throws here.
			criteria1.value = _ClientData.DB.Client(0).FirstName_1 & " " & _ClientData.DB.Client(0).Surname_1

			Dim Dates As New DATESType
			Dates.FROMDOCUMENTDATE = FromDate.ToString("yyy-MM-dd HH:mm")
			Dates.TODOCUMENTDATE = Date.MaxValue
			req.DATES = Dates
		End If

		criterias.CRITERIA(0) = criteria1

		Dim RequestXml As String = crmDBA.DataAccess.SaveClass(req)

		Dim Result As String = ""

		' Result is expected to hold the XML list after the call. If the search reports failure,
		' the function returns False and nothing is imported.
		If MBarc.MBFindDocument(RequestXml, Result) Then

			Dim xlist As New Xml.XmlDocument
			xlist.LoadXml(Result)

			Dim DOCUMENTS As Xml.XmlNodeList = xlist.GetElementsByTagName("DOCUMENT")

			For Each xnod As Xml.XmlNode In DOCUMENTS

				' The retrieve call is expected to extract <ArchiverKey>.zip into the temp folder.
				' Only if that file then exists is it processed and then deleted.
				Dim FileName As String = System.IO.Path.GetTempPath & xnod.Attributes.GetNamedItem("ArchiverKey").Value & ".zip"

				Dim x As New Xml.XmlDocument
				' The request comes from an embedded template; only its ARCHIVERKEY and
				' EXTRACTPATH elements are filled for each document.
				x.LoadXml(WinAppMiscFunctions.GetEmbeddedString("crmLinks.ArchRetrieve.xml"))
				x.GetElementsByTagName("ARCHIVERKEY").Item(0).InnerText = xnod.Attributes.GetNamedItem("ArchiverKey").Value
				x.GetElementsByTagName("EXTRACTPATH").Item(0).InnerText = System.IO.Path.GetTempPath

				If MBarc.MBRetrieveDocument(x.OuterXml) Then
					If System.IO.File.Exists(FileName) Then
						' Exceptions from processing are not caught here, so one failing archive
						' ends the import and skips StartMBL's remaining steps.
						ProccessARCfile(FileName, xnod.Attributes.GetNamedItem("DocumentType").Value)
						Kill(FileName)
					End If
				End If
			Next
			' True even when the search returned no DOCUMENT elements.
			Return True
		End If

	End Function

	Private Shared Function CreateDirectory() As String
		' A GUID without hyphens is 32 hex characters, so each call gets a fresh folder. The temp
		' folder path is joined directly and must end with a separator.
		Dim LocalPath As String = crmDBA.DataAccess.getTempFolder & Guid.NewGuid.ToString.Replace("-", "")
		IO.Directory.CreateDirectory(LocalPath)
		' The trailing backslash lets callers append file names directly.
		Return LocalPath & "\"
	End Function

	'Open the archive file
	Private Sub ProccessARCfile(ByVal zipfileName As String, ByVal DocumentDescription As String)

    ' One archive yields one MortgageQuote, which starts as a copy of the original details. Once
    ' unzipping succeeds, the quote is added to _MortgageQuotes whether or not any file was
    ' recognised.
    If Not IO.File.Exists(zipfileName) Then
      crmDBA.DataAccess.MsgBox("Archive file not found " & zipfileName, MsgBoxStyle.Information, "The Key")
      Exit Sub
    End If
    Dim KFIFileName As String = ""
    Dim MergeFileName As String = ""
    Dim SchemesFileName As String = ""

    Dim objMQ As New MortgageQuote
    objMQ.Copy(_OriginalMortgageDetails)

		Dim LocalPath As String = CreateDirectory()

    Dim z As New crmDBA.ZipFunctions
    z.ZipFile = zipfileName
		z.UnZip(LocalPath)

		' Names are compared exactly and case-sensitively, so MERGE.XML would fall to Case Else.
		For Each strFileName As String In System.IO.Directory.GetFiles(LocalPath)
			strFileName = New System.IO.FileInfo(strFileName).Name
			Select Case strFileName
				Case "mcri_ils.pdf"
					KFIFileName = LocalPath & "mcri_ils.pdf"
				Case "merge.xml"
					MergeFileName = LocalPath & "merge.xml"
					' merge.xml is also copied into the configuration folder, replacing any copy
					' left by an earlier archive.
					IO.File.Copy(LocalPath & "merge.xml", FileLocations.ConfigFilePath & "merge.xml", True)

				Case "schemes.xml"
					SchemesFileName = LocalPath & "schemes.xml"

				Case "mcri_rfr.pdf"
					AddDoc(objMQ, LocalPath & strFileName, "RWL")

					If ImportRWL Then
					End If

				Case "mcri_sch.pdf"
					AddDoc(objMQ, LocalPath & strFileName, "Payment Schedule")
				Case Else

			End Select

      ' Runs for every extracted file, including those matched above. mcri_rfr.pdf from a
      ' non-Factfind archive is therefore added both as RWL and as RFR.
      AddOtherDocuments(objMQ, DocumentDescription, LocalPath & strFileName.ToLower)
    Next

        z = Nothing

    ' Lender, rates and the KFI come only from archives holding both mcri_ils.pdf and merge.xml.
    If Not KFIFileName.Equals("") And Not MergeFileName.Equals("") Then
      fillMortgageQuote(objMQ, MergeFileName, KFIFileName)

    End If

    If Not SchemesFileName.Equals("") And Not MergeFileName.Equals("") Then
			' The schemes HTML is built in the extraction folder only when merge.xml was also
			' extracted.
			BrokerMortgageIntegration.Common.CreateSchemesHtmlDocument(objMQ, LocalPath, FileLocations.ConfigFilePath)
		End If

		_MortgageQuotes.Add(objMQ)

    End Sub

    Private Sub AddOtherDocuments(ByRef Mquote As MortgageQuote, ByVal DocumentDescription As String, ByVal filename As String)

        ' At most one document per file: a Factfind archive claims every PDF first, then names
        ' containing filters.pdf or rfr.pdf. The caller lowercases the file name so these
        ' case-sensitive searches still match.
        If DocumentDescription = "Factfind" And filename.ToLower.IndexOf(".pdf") <> -1 Then
            AddDoc(Mquote, filename, "MBL Fact Find")
        ElseIf filename.IndexOf("filters.pdf") <> -1 Then 'filter sheet contains this text
            AddDoc(Mquote, filename, "Sourcing Filters")
        ElseIf filename.IndexOf("rfr.pdf") <> -1 Then
            AddDoc(Mquote, filename, "RFR")
        End If
    End Sub

    Private Shared Sub AddDoc(ByRef Mquote As MortgageQuote, ByVal Filename As String, ByVal Description As String)
        Dim doc As New Document(Filename, Description, False, False)
        Mquote.Documents.Add(doc)
    End Sub

	Private Sub TransformSchemesXmltoHtml(ByRef Mquote As MortgageQuote, ByVal SoureDirectory As String)

		Dim SchemesFileName As String
		Try

			' SoureDirectory must end with a separator. The HTML is attached only when
			' TransformXML returns True.
			SchemesFileName = SoureDirectory & "schemes.htm"
			If crmDBA.DataAccess.TransformXML(FileLocations.ConfigFilePath & "schemes.xsl", SoureDirectory & "schemes.xml", SchemesFileName) Then
				AddDoc(Mquote, SchemesFileName, "MBL Source Results")
			End If
		Catch ex As Exception
			crmDBA.DataAccess.MsgBox("Error converting schemes list to HTML" & vbCrLf & ex.Message & " inner exception  " & ex.InnerException.Message, MsgBoxStyle.Information, "The Key")
		End Try

	End Sub

	Private Sub fillMortgageQuote(ByRef Mquote As MortgageQuote, ByVal MergeFileName As String, ByVal KFIFileName As String)

		Dim mMergeData As New MERGETMP
		' merge.xml is deserialized into MERGETMP and drives every quote field set below.
		crmDBA.DataAccess.LoadClass(MergeFileName, mMergeData)


    'change the KFI file name based on a hash of the data
    Dim PdfFilename As String = IO.Path.GetDirectoryName(KFIFileName) & "\" & mMergeData.GetHashCode.ToString & ".pdf"
    ' File.Copy without an overwrite flag throws if a file of that name already exists in the
    ' folder.
    IO.File.Copy(KFIFileName, PdfFilename)
    AddDoc(Mquote, PdfFilename, "KFI " & mMergeData.Lender & ", " & mMergeData.Description)

		With Mquote
			' Six lines come first (Description and Notes1 to Notes5), then one line per fee that
			' parses above 0. Arrangementfee "999" adds "Arrangement Fee £999", while "0" or blank
			' adds nothing.
			Dim ProductDetail As New Text.StringBuilder

			With ProductDetail
				.Append(mMergeData.Description).AppendLine()
				.Append(mMergeData.Notes1).AppendLine()
				.Append(mMergeData.Notes2).AppendLine()
				.Append(mMergeData.Notes3).AppendLine()
				.Append(mMergeData.Notes4).AppendLine()
				.Append(mMergeData.Notes5).AppendLine()
				Dim fee As Double = ConvertStringToDouble(mMergeData.Arrangementfee)
				If fee > 0 Then
					.Append("Arrangement Fee £").Append(mMergeData.Arrangementfee).AppendLine()
				End If
				fee = ConvertStringToDouble(mMergeData.Bookingfee)
				If fee > 0 Then
					.Append("Booking Fee £").Append(mMergeData.Bookingfee).AppendLine()
				End If

				fee = ConvertStringToDouble(mMergeData.Surveyfee)
				If fee > 0 Then
					.Append("Valuation Fee £").Append(mMergeData.Surveyfee).AppendLine()
				End If

				fee = ConvertStringToDouble(mMergeData.HLC)
				If fee > 0 Then
					.Append("HLC £").Append(mMergeData.HLC).AppendLine()
				End If
			End With

			.Lender = mMergeData.Lender
			.ERC = "Maximum charge £" & mMergeData.ERCMax
			.Description = ProductDetail.ToString
			' Val reads the leading number and ignores the rest, so "4.99%" gives 4.99 and blank
			' gives 0.
			.InitialCost = Val(mMergeData.InitialPayment)
			.Rate = Val(mMergeData.InitialRate)

			' Lower-case substring tests run in order and a later match overwrites an earlier one,
			' so "fixed to tracker" ends as Tracker. With no match, RateType is left as it was,
			' and Flexible is set independently.
			If mMergeData.Loantype.IndexOf("fix") <> -1 Then .RateType = "Fixed"
			If mMergeData.Loantype.IndexOf("dis") <> -1 Then .RateType = "Discount"
			If mMergeData.Loantype.IndexOf("cap") <> -1 Then .RateType = "Capped"
			If mMergeData.Loantype.IndexOf("tra") <> -1 Then .RateType = "Tracker"
			If mMergeData.Loantype.IndexOf("var") <> -1 Then .RateType = "Variable"
			If mMergeData.Loantype.IndexOf("lib") <> -1 Then .RateType = "Libor"
			If mMergeData.Loantype.IndexOf("fle") <> -1 Then .Flexible = True

			' CLng rounds, so an LTV of "74.6" becomes 75.
			.Loan_Amount = CLng(Val(mMergeData.Advance))
			.LTV = CLng(Val(mMergeData.LTV))
			.Cashback = Val(mMergeData.Cashback)
			.BrokerFee = Val(mMergeData.Brokerfee)
			.ProcFee = Val(mMergeData.Marketingallowance)

			' Runs after the merge values are set, so the fields it assigns come from the
			' installed application.
			GetAppsTempValues(Mquote)

			Try
				' A LenderNo that CInt rejects leaves ProviderID unchanged.
				.ProviderID = CInt(mMergeData.LenderNo)
			Catch ex As Exception

			End Try
			.SourcingSystem = eSourcingSystemID.MBL

		End With


	End Sub

	Private Sub GetAppsTempValues(ByVal Mquote As MortgageQuote)
		Dim ap As Object
		Try
			' Late-bound object read by numbered entries. If it cannot be created, the user is
			' told and the quote keeps its current values.
			ap = CreateObject("mblAppsTmp.mblApps")
		Catch ex As Exception
			crmDBA.DataAccess.MsgBox("MBL not installed, unable to start link", MsgBoxStyle.Information, "The Key")
			Exit Sub
		End Try

		With Mquote
			.InterestOnly_Amount = CDec(ap.GetEntry(471))
			.Valuation = CDec(ap.GetEntry(34))
			.Term = ap.GetEntry(31)

			' Only 1, 5 and 0 are mapped; any other value leaves Repayment_Method unchanged.
			Select Case Val(ap.GetEntry(43))
				Case 1
					.Repayment_Method = crmDBA.MortgageTypes.RepaymentMethods.Interest_only
				Case 5
					.Repayment_Method = crmDBA.MortgageTypes.RepaymentMethods.Repayment
				Case 0
					.Repayment_Method = crmDBA.MortgageTypes.RepaymentMethods.NotKnown
			End Select

			' True when either of two bit flags is set; 256 or 2097152, alone or mixed with other
			' bits, gives True.
			.isSelfCertified = (CInt(ap.GetEntry(41)) And 256) <> 0 Or (CInt(ap.GetEntry(41)) And 2097152) <> 0

			' When entry 675 is "Yes" in any case, bit 2 of entry 488 decides: 3 gives Yes and 4
			' gives No. Any other entry 675 value gives Yes.
			If String.Compare(CStr(ap.GetEntry(675)), "Yes", True) = 0 Then
				.Regulated = CStr(IIf((CInt(ap.GetEntry(488)) And 2) <> 0, "Yes", "No"))
			Else
				.Regulated = "Yes"
			End If

			.NumberOfBedrooms = CInt(ap.GetEntry(466))
		End With

		ap = Nothing

	End Sub

	Private Function GetMTEClientID(ByVal linkInfo As Links, Optional ByVal MainID As String = "") As Integer

		Dim z As Object
		Try
			z = CreateObject("mblMTEData.Data")
		Catch ex As Exception
			Throw New Exception(_LastError & "Error loading MTE data dll" & vbCrLf & ex.Message)
		End Try

		' Returns the ClientId of the row whose MainId matches MainID, or -1 when there is no
		' match or the database cannot be opened. Failing to create the COM object throws, with
		' any earlier _LastError text as a prefix.
		If z.Grid.Connect(linkInfo.MBL_datapath & "\IQ2\Data\mte.mdb") Then
			If z.Grid.Find(MainID, "MainId") Then
				Return z.Grid.Data.ClientId
			Else
				Return -1

			End If
		Else
			_LastError &= "Error opening MTE database"
			Return -1

		End If

	End Function

	Private Function getClientId() As Integer

		Dim ClientIDOption As ClientIDOptions
		If _ClientData.SystemData.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.SELNOVAN Then
			ClientIDOption = ClientIDOptions.CreateNewClientBrokerNextNumber
		End If
		ClientIDOption = ClientIDOptions.DontUseClientID

		' CreateNewClientKeyNextNumber takes the next registry counter value. The broker option
		' gives 0 and no client ID gives -1, and both make ImportDocuments search by applicant
		' name.
		Select Case ClientIDOption
			Case ClientIDOptions.CreateNewClientKeyNextNumber
				Return GetNextClientID()
			Case ClientIDOptions.CreateNewClientBrokerNextNumber
				Return 0
			Case ClientIDOptions.DontUseClientID
				Return -1
			Case Else
				Throw New Exception("Invalid ClientIDOption")
		End Select
	End Function

	Private Function GetNextClientID() As Integer


		Dim NewID As Integer

		' The counter lives under TheKey\MBLMTE\ClientID in the VB registry settings. With no
		' stored value it starts at 8000, so the first ID is 8001, and a stored 8001 yields 8002.
		If GetSetting("TheKey", "MBLMTE", "ClientID", "") = "" Then
			NewID = 8000
		Else
			' Val reads a non-numeric stored value as 0, which makes the next ID 1.
			NewID = Val(GetSetting("TheKey", "MBLMTE", "ClientID", ""))
		End If

		NewID += 1

		' Saved before returning, so the next call continues from this value.
		SaveSetting("TheKey", "MBLMTE", "ClientID", NewID.ToString)

		Return NewID
	End Function


End Class
End Namespace
