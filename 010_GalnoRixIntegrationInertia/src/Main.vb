' Launches an external quoting application for one client record and reads its quotes and
' documents back. Start turns the first one or two clients, the mortgaged property's address and
' its details into a QuotationInformation object. It serializes that object to an XML file in the
' temp folder and runs a wrapper executable, whose folder comes from the registry, waiting for it
' to exit. After the user dismisses a message box, PullBackQuotes deserializes the output file,
' runs a second executable to list documents, and converts the returned quotes. Results and
' failure text stay in _QuoteInformation and _LastError, which callers read through the two
' properties after Start returns.
Imports GalnoRix.Intergration
Imports System.IO
Imports System.Xml
Imports Microsoft.Win32
<IntegratorStartup()> _
Public Class Main
    Implements Iintegration
    ''' <summary>
    ''' Holds only the most recent failure text. Start never clears it, so it means something only
    ''' after a call has returned False.
    ''' </summary>
    Private _LastError As String
    ''' <summary>
    ''' Stays Nothing until PullBackQuotes gets past its file, load and title checks. Each later
    ''' successful pull replaces it with a new object.
    ''' </summary>
    Private _QuoteInformation As IntergrationReturnedData

    ''' <summary>
    ''' Returns False at the first step that fails: writing the request, finding the install path,
    ''' starting the wrapper, or reading the reply. Clients(0) is read without a count check, so at
    ''' least one client is required.
    ''' </summary>
    Public Function Start(ByVal ClientInfo As ClientInformation) As Boolean Implements Iintegration.Start
        Dim comparisonRef As String = ClientInfo.ApplicationData.ComparisonRef
        ' A fixed file name, so each run overwrites the previous request.
        Dim InertiaInterfaceFilename As String = GetTempPath() & "i2.xml"
        Dim InertiaOutputFile As String
        Dim propertyDetails As QuotationInformationProperty
        Dim Inertia As New QuotationInformation
        Inertia.ClientGUID = comparisonRef
        Dim ClientNo1 As New QuotationInformationClient1
        With ClientInfo.Clients(0)
            ClientNo1.Title1 = .Title
            If .Forenames <> "" Then
                ' Only the first character of the forenames is sent. For example, "Anne Marie"
                ' becomes "A".
                ClientNo1.Initials1 = .Forenames.Substring(0, 1)
            Else
                ClientNo1.Initials1 = ""
            End If
            ClientNo1.Surname1 = .Surname
            ClientNo1.Sex1 = .Sex
            ClientNo1.EmployerName1 = ""
            ClientNo1.LengthOfService1 = 0
            ' Date.MinValue is treated as an unset birth date, and an empty string is sent
            ' instead.
            If .Date_of_birth > Date.MinValue Then
                ClientNo1.DOB1 = .Date_of_birth
            Else
                ClientNo1.DOB1 = ""
            End If

            If .IsSmoker Then
                ClientNo1.Smoker1 = "Yes"
            Else
                ClientNo1.Smoker1 = "No"
            End If

            ClientNo1.EmploymentStatus1 = ""
        End With
        Inertia.Client1 = ClientNo1

        ' Every field except Sex2 is pre-filled. A second client with no forenames or birth date
        ' then sends "" rather than leaving the field unset.
        Dim ClientNo2 As New QuotationInformationClient2
        ClientNo2.Smoker2 = ""
        ClientNo2.DOB2 = ""
        ClientNo2.Title2 = ""
        ClientNo2.Surname2 = ""
        ClientNo2.Initials2 = ""
        ClientNo2.EmploymentStatus2 = ""
        ClientNo2.EmployerName2 = ""
        ClientNo2.LengthOfService2 = 0

        If ClientInfo.Clients.Count > 1 Then
            With ClientInfo.Clients(1)
                ClientNo2.Title2 = .Title

                If .Forenames <> "" Then
                    ClientNo2.Initials2 = .Forenames.Substring(0, 1)
                End If
                ClientNo2.Surname2 = .Surname
                ClientNo2.Sex2 = .Sex
                If .Date_of_birth > Date.MinValue Then
                    ClientNo2.DOB2 = .Date_of_birth
                End If

                If .IsSmoker Then
                    ClientNo2.Smoker2 = "Yes"
                Else
                    ClientNo2.Smoker2 = "No"
                End If

            End With
            ' Client2 is attached only when a second client exists. Otherwise the request keeps
            ' whatever default Client2 has.
            Inertia.Client2 = ClientNo2
        End If
        Dim Address As New QuotationInformationAddress
        Address.AddressStreet = ClientInfo.Mortgage.PropertyAddress.Line1
        Address.AddressDistrict = ClientInfo.Mortgage.PropertyAddress.Line2
        Address.AddressTown = ClientInfo.Mortgage.PropertyAddress.Line3
        Address.AddressCounty = ClientInfo.Mortgage.PropertyAddress.Line4
        Address.AddressPostcode = ClientInfo.Mortgage.PropertyAddress.PostCode
        ' The correspondence address is always a copy of the property address.
        Address.CorrespondenceStreet = Address.AddressStreet
        Address.CorrespondenceDistrict = Address.AddressDistrict
        Address.CorrespondenceTown = Address.AddressTown
        Address.CorrespondenceCounty = Address.AddressCounty
        Address.CorrespondencePostcode = Address.AddressPostcode
        ' A blank first line drops the whole address block, even when the postcode is filled in.
        If ClientInfo.Mortgage.PropertyAddress.Line1 <> "" Then
            Inertia.Address = Address
        End If
        ' The bank and solicitor blocks are always attached, but every field set on them is empty.
        Dim Bank As New QuotationInformationBank
        Bank.BankAccountName = ""
        Inertia.Bank = Bank


        Dim Solicitor As New QuotationInformationSolicitor
        Solicitor.SolicitorStreet = ""
        Solicitor.SolicitorTown = ""
        Solicitor.SolicitorDistrict = ""
        Solicitor.SolicitorCounty = ""
        Solicitor.SolicitorPostcode = ""
        Solicitor.SolicitorEmail = ""
        Solicitor.SolicitorFaxNo = ""
        Solicitor.SolicitorName = ""
        Solicitor.SolicitorTelephoneNo = ""
        Inertia.Solicitor = Solicitor
        propertyDetails = New QuotationInformationProperty
        ' In VB a Nothing string compares equal to "", so a Nothing lender also takes the Else
        ' branch and is sent as "".
        If ClientInfo.Mortgage.MortgageLender <> "" Then
            propertyDetails.MortgageLender = ClientInfo.Mortgage.MortgageLender
        Else
            propertyDetails.MortgageLender = ""
        End If
        propertyDetails.MortgageRepayment = ClientInfo.Mortgage.MonthlyPayment
        propertyDetails.NumberOfBedrooms = ClientInfo.Mortgage.PropertyAddress.NumberBedrooms
        propertyDetails.PostCode = ClientInfo.Mortgage.PropertyAddress.PostCode
        propertyDetails.YearHouseBuilt = ClientInfo.Mortgage.PropertyAddress.ConstructionYear
        ' Matches the exact property-type text to a short code. For example, "House Terraced"
        ' gives "T". Flat and Maisonette share "F", and any other text, including an empty one,
        ' gives "".
        Select Case ClientInfo.Mortgage.PropertyAddress.PropertyType
            Case "House Detached"
                propertyDetails.Type = "DH"
            Case "House Semi-Detached"
                propertyDetails.Type = "SDH"
            Case "House Terraced"
                propertyDetails.Type = "T"
            Case "Flat"
                propertyDetails.Type = "F"
            Case "Bungalow"
                propertyDetails.Type = "DB"
            Case "Maisonette"
                propertyDetails.Type = "F"
            Case Else
                propertyDetails.Type = ""
        End Select
        Inertia.Property = propertyDetails


        Inertia.KFIRef = ""
        ' The request file is written before the install check, so it exists even when the
        ' application is not found.
        If Not SaveClass(InertiaInterfaceFilename, Inertia) Then
            Return False
        End If
        ' The path is looked up in the registry again at each call, including the launch below.
        If InteriaInstallPath() = "" Then
            _LastError = "INERTIA not installed"
            Return False
        End If
        InertiaOutputFile = GetTempPath() & "clientinfoout.xml"				  'Delete previous runs file
        ' This deletion is required: PullBackQuotes treats the file's presence as the
        ' application's answer, so a leftover file would be read as this run's result.
        If Dir(InertiaOutputFile) <> "" Then
            Kill(InertiaOutputFile)
        End If

        ' The argument is the request path followed by two pipe-separated fields. ShellandWait
        ' blocks until the wrapper exits.
        If Not ShellandWait(InteriaInstallPath() & "\INERTIAWrapper.exe", InertiaInterfaceFilename & "|false|TEST") Then
            Return False
        End If
        ' The output file is read only after the user dismisses this box.
        MsgBox("Please click OK when finished using INERTIA")

        Return PullBackQuotes(InertiaOutputFile)

    End Function
    ''' <summary>
    ''' Returns False without setting _LastError when no output file exists. A Client1 with an empty
    ''' Title1 counts as no data returned.
    ''' </summary>
    Private Function PullBackQuotes(ByVal InteriaOutputFile As String) As Boolean

        ' LoadClass needs a non-Nothing instance because it takes the serializer type from the
        ' object passed in.
        Dim retmain As New QuotationInformation

        If Dir(InteriaOutputFile) = "" Then
            Return False
        End If

        If Not Me.LoadClass(Of QuotationInformation)(InteriaOutputFile, retmain) Then
            _LastError = "Falied to load file " & InteriaOutputFile
            Return False
        End If
        If retmain.Client1.Title1 = "" Then
            _LastError = "No data returned from Inertia"
            Return False
        End If

        ' Writes an ASCII file holding only the ClientGUID element. Its quoted path is passed to
        ' the second executable, and inertiaDocs.xml is then read from the same temp folder.
        Dim xmlw1 As New XmlTextWriter(GetTempPath() & "inertia.xml", System.Text.Encoding.ASCII)
        xmlw1.WriteElementString("ClientGUID", retmain.ClientGUID)
        xmlw1.Close()
        If Not ShellandWait(InteriaInstallPath() & "\PSL.ThirdParty.ClientDocuments.exe", """" & GetTempPath() & "inertia.xml" & """") Then
            Return False
        End If
        ' Created before the document import, so any documents added before an error are kept.
        _QuoteInformation = New IntergrationReturnedData
        ' A failure while reading documents only shows a message. The method still goes on to the
        ' quotes and can return True.
        Try
            Dim xmlDoc As New XmlDocument
            ' With no resolver set, external DTDs and entities referenced by the file are not
            ' fetched.
            xmlDoc.XmlResolver = Nothing

            xmlDoc.Load(GetTempPath() & "inertiaDocs.xml")
            Dim xmlDocuments As XmlNodeList = xmlDoc.DocumentElement.GetElementsByTagName("Document")
            For Each xmlDocNode As XmlNode In xmlDocuments
                Dim Filename As String = xmlDocNode("Type").InnerText
                Dim Location As String = xmlDocNode("Location").InnerText
                ' The text is converted implicitly using the current culture. Only documents dated
                ' exactly today at midnight are kept, so an older file or one with a time part is
                ' skipped.
                Dim DateCreated As Date = xmlDocNode("DateCreated").InnerText
                If DateCreated = Now.Date Then
                    _QuoteInformation.Documents.Add(New Document(Location, Filename, False, False))
                End If
            Next

        Catch ex As Exception
            MsgBox("Error importing documents - " & ex.Message)
        End Try

        ' Quotes is Nothing when the reply holds no quote list, and then no insurance quotes are
        ' added.
        If Not retmain.Quotes Is Nothing Then
            For Each Quote As QuotationInformationQuotesQuote In retmain.Quotes
                Dim ins As New InsuranceQuote
                ' Flags are set from the letters of the type code. "BC" sets both, "B" sets
                ' buildings only and "C" sets contents only. Types outside both groups keep the
                ' default ProductType.
                Select Case Quote.Type
                    Case "BC", "B", "C"
                        ins.BuildingsContentsQuote.BuildingsCover = Quote.Type.IndexOf("B") <> -1
                        ins.BuildingsContentsQuote.ContentsCover = Quote.Type.IndexOf("C") <> -1
                        ins.ProductType = eIntegrationType.BuildingInsurance
                    Case "ASU", "AS", "U", "MPPI"
                        ins.ProductType = eIntegrationType.MPPI
                End Select
                ins.Provider = Quote.Insurer
                ins.ProviderId = Quote.InsurerCode
                ins.ProductName = Quote.Product
                ' TotalCost is preferred. TotalPremium is used only when TotalCost is Nothing.
                If Not IsNothing(Quote.TotalCost) Then
                    ins.Premium = Quote.TotalCost
                Else
                    ins.Premium = Quote.TotalPremium
                End If

                ' Both branches give Monthly, so every quote ends up monthly whatever frequency
                ' text comes back.
                Select Case Quote.PremiumFrequency
                    Case "Monthly"
                        ins.PremiumFrequency = eInsuranceQuotePremiumFrequency.Monthly
                    Case Else
                        ins.PremiumFrequency = eInsuranceQuotePremiumFrequency.Monthly
                End Select
                ins.Notes = getNotes(Quote)
                ins.ApplicationData = New ApplicationData
                ' Each quote is tagged with the ClientGUID read back from the reply file.
                ins.ApplicationData.ComparisonRef = retmain.ClientGUID
                _QuoteInformation.InsuranceQuotes.Add(ins)
            Next
        End If
        Return True
    End Function
    ''' <summary>
    ''' Builds CRLF-separated note lines using the same type groups as PullBackQuotes. Any other
    ''' type returns an empty string. The character "Â" is removed from the excess texts.
    ''' </summary>
    Private Function getNotes(ByVal insQuote As QuotationInformationQuotesQuote) As String
        Dim strNotes As String = String.Empty
        Select Case insQuote.Type
            Case "BC", "B", "C"
                strNotes &= "Buildings Excess : " & insQuote.BuildingsExcess.Replace("Â", "") & vbCrLf
                strNotes &= "Contents Excess : " & insQuote.ContentsExcess.Replace("Â", "") & vbCrLf
                strNotes &= "Premium Less IPT : £" & insQuote.TotalPremiumLessIPT & vbCrLf
            Case "ASU", "AS", "U", "MPPI"
                strNotes &= "Level Of Cover : " & insQuote.LevelOfCover & vbCrLf
                strNotes &= "Initial Period : " & insQuote.InitialPeriodType & " " & insQuote.InitialPeriod & " " & insQuote.InitialPeriodUnits & vbCrLf
                strNotes &= "Benefit Duration : " & insQuote.BenefitDuration & " " & insQuote.BenefitDurationUnits & vbCrLf

        End Select

        Return strNotes
    End Function

    Public ReadOnly Property QuoteInformation() As IntergrationReturnedData Implements Iintegration.QuoteInformation
        Get
            Return _QuoteInformation
        End Get
    End Property

    Public ReadOnly Property LastError() As String Implements Iintegration.LastError
        Get
            Return _LastError
        End Get

    End Property
#Region "Declarartions"
#Region "Class File Handling"
    ''' <summary>
    ''' Serializes using the object's runtime type and overwrites strFilename. Any exception is
    ''' stored in _LastError and returns False.
    ''' </summary>
    Private Function SaveClass(ByVal strFilename As String, ByVal savecls As Object) As Boolean
        Try
            Dim MySerializer As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(savecls.GetType())
            Dim MyWriter As System.IO.StreamWriter = New System.IO.StreamWriter(strFilename)
            MySerializer.Serialize(MyWriter, savecls)
            MyWriter.Close()
            Return True
        Catch ex As Exception
            _LastError = ex.Message
            Return False
        End Try
    End Function


    ''' <summary>
    ''' The serializer type comes from savecls.GetType(), so callers must pass an instance, not
    ''' Nothing. The result reaches the caller through ByRef, and True is returned only after it is
    ''' assigned.
    ''' </summary>
    Private Function LoadClass(Of T)(ByVal strFilename As String, ByRef savecls As T) As Boolean
        Try
            Dim MySerializer As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(savecls.GetType())
            Using MyFileStream As FileStream = New FileStream(strFilename, FileMode.Open, FileAccess.Read)
                savecls = CType(MySerializer.Deserialize(MyFileStream), T)
            End Using
        Catch ex As Exception
            _LastError = ex.Message
            Return False
        End Try
        Return True

    End Function
#End Region

    ''' <summary>
    ''' Path.GetTempPath ends with a directory separator, which is why file names are appended
    ''' directly to it.
    ''' </summary>
    Private Function GetTempPath() As String
        Return Path.GetTempPath

    End Function
    ''' <summary>
    ''' Blocks the calling thread until the process exits. It returns True whatever the exit code
    ''' is, and False only when starting or waiting throws.
    ''' </summary>
    Private Function ShellandWait(ByVal ProcessFileName As String, Optional ByVal Arg As String = "") As Boolean
        Try
            Dim myProcess As New Process
            myProcess.StartInfo.FileName = ProcessFileName
            myProcess.StartInfo.Arguments = Arg
            myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
            myProcess.Start()
            myProcess.WaitForExit()
            myProcess.Close()
            Return True
        Catch ex As Exception
            _LastError = "Could not start process " & ProcessFileName
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Tries the first key and falls back to the second when the first yields nothing. Callers get
    ''' an empty result when neither key holds the value.
    ''' </summary>
    Private Function InteriaInstallPath() As String
        Dim strRes As String = RegValue(RegistryHive.LocalMachine, "SOFTWARE\INERTIA 3", "Location")
        If strRes = "" Then
            strRes = RegValue(RegistryHive.LocalMachine, "SOFTWARE\PaymentShield\INERTIA", "Location")
        End If
        Return strRes

    End Function
    ''' <summary>
    ''' Maps the hive enum to its root key and reads one value. A missing key or value leaves the
    ''' result empty or Nothing, which VB compares equal to "", so callers' checks against "" still
    ''' work.
    ''' </summary>
    Private Function RegValue(ByVal Hive As RegistryHive, ByVal Key As String, ByVal ValueName As String, Optional ByRef ErrInfo As String = "") As String
        Dim rk As RegistryKey = Nothing
        Dim subKey As RegistryKey, strRes As String = ""
        Select Case Hive
            Case RegistryHive.ClassesRoot : rk = Registry.ClassesRoot
            Case RegistryHive.CurrentConfig : rk = Registry.CurrentConfig
            Case RegistryHive.CurrentUser : rk = Registry.CurrentUser
            Case RegistryHive.DynData : rk = Registry.DynData
            Case RegistryHive.LocalMachine : rk = Registry.LocalMachine
            Case RegistryHive.PerformanceData : rk = Registry.PerformanceData
            Case RegistryHive.Users : rk = Registry.Users
        End Select
        Try
            subKey = rk.OpenSubKey(Key)
            If Not subKey Is Nothing Then
                strRes = subKey.GetValue(ValueName)
            End If
        Catch ex As Exception
            ErrInfo = ex.Message
        Finally
            If Not subKey Is Nothing Then
                subKey.Close()
            End If
            ' The "no value" text is set only when no exception message was recorded first.
            If ErrInfo = "" And strRes = "" Then
                ErrInfo = "No value found for requested registry key"
            End If
        End Try
        Return strRes

    End Function
#End Region

End Class
