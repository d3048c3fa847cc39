' Hands a client's details to an external mortgage sourcing executable and reads back the quotes
' it produces. Integration.Start finds the install and data folders from the registry, has
' PXIOptions build an options file, deletes any old quotes file, launches the executable, then
' blocks on a wait dialog until the quotes file is written. PXIOptions flattens the client, the
' current user, the fact find, the current mortgage and the sourcing request into a DataSet. It
' runs that through an XSLT into a temp file and points the options file at it. The quotes file
' path is computed once in Start and reused by every later step, so the steps must run in that
' order.
Imports Microsoft.VisualBasic
Imports crmDBA
Imports System.Xml
Imports System.IO
Imports System
Imports System.Xml.Xsl
Imports System.Windows.Forms
Imports System.Text.RegularExpressions
Imports Microsoft.Win32
Imports crmLinks.crmLinksMessages

Namespace TrigoldApplication
    <System.Serializable()> _
    Public NotInheritable Class Integration
        Implements iMortgageSourcingIntegrationInterface

        ''' <summary>
        ''' Built up with "&amp;=" across a run, so one failed Start can leave several messages; the
        ''' read step replaces it instead.
        ''' </summary>
        Private _LastError As String
        Private _productId As String
        Private _QuotesXmlFilePath As String
        ''' <summary>
        ''' Starts as an empty list and is only swapped for the reader's list after a successful
        ''' read, so a failed run keeps whatever the previous run left.
        ''' </summary>
        Private _MortgageQuotes As New List(Of MortgageQuote)

        Public ReadOnly Property LastError() As String Implements iMortgageSourcingIntegrationInterface.LastError
            Get
                Return _LastError
            End Get
        End Property

        ''' <summary>
        ''' Returns the live list, not a copy, so callers see the replacement only by reading the
        ''' property again after Start.
        ''' </summary>
        Public ReadOnly Property QuoteInformation() As List(Of MortgageQuote) Implements iMortgageSourcingIntegrationInterface.QuoteInformation
            Get
                Return _MortgageQuotes
            End Get
        End Property

        Private ReadOnly Property QuotesXmlFilePath() As String
            Get
                Return _QuotesXmlFilePath
            End Get
        End Property


        ''' <summary>
        ''' Looks in the same folder that Start launches from, so a true result means Start can at
        ''' least find the executable.
        ''' </summary>
        Public Shared Function IsInstalled() As Boolean
            Return IO.File.Exists(GetProgramPath() & "\pxi.exe")
        End Function


        ''' <summary>
        ''' Returns True only when the wait dialog ends with OK and the quotes file is read; any
        ''' exception on the way is appended to LastError and reported as False.
        ''' </summary>
        Public Function Start(ByRef ClientData As crmDBA.Client, ByRef MortgageDetails As MortgageSourcingInfo, ByRef LinkInfo As Links) As Boolean Implements iMortgageSourcingIntegrationInterface.Start
            Try
                ' Must run first: both the stale-file delete and the wait dialog rely on this
                ' path.
                _QuotesXmlFilePath = getQuotesXmlFilePath(ClientData)
                ' Rewrites the options file in the data folder on every run, with FileMode.Create,
                ' so the executable always reads this client's data.
                PXIOptions.CreateXmlFileFromClientData(ClientData, GetDataPath() & "\PXIOpts.xml", MortgageDetails)
                ' Deleting the old quotes file before launch means the wait dialog can only see a
                ' file written by this run, not one left over from an earlier client.
                KillXmlFile(QuotesXmlFilePath)
                ' Process.Start does not wait for the program to exit; the blocking happens in the
                ' wait dialog that follows.
                Process.Start(GetProgramPath() & "\pxi.exe")
                Return LauchFormAndWatchforFileWrite(MortgageDetails)
            Catch ex As Exception
                ' Two spaces go before each message so that appended errors stay apart.
                _LastError &= "  " & ex.Message
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Uses the folder setting when it is set, else falls back to the ID setting, which
        ''' CreateXmlFileFromClientData also writes as the options ID. For example, a data path of
        ''' C:\Data and a setting of abc give C:\Data\abc\quotes.xml.
        ''' </summary>
        Private Function getQuotesXmlFilePath(ByRef ClientData As crmDBA.Client) As String
            Dim path As String = ClientData.SystemData.GetValue("TrigoldIntegrationFilePath", _
                                                                    "")
            ' Only an exact empty string triggers the fallback; a value of spaces would be used as
            ' the folder name as it stands.
            If path.Equals("") Then
                path = ClientData.SystemData.GetValue("TrigoldIntegration", _
                                                      "thekey")
            End If
            Return GetDataPath() & "\" & path & "\quotes.xml"
        End Function

        ''' <summary>
        ''' Tries three registry values in a fixed order and returns the first non-empty one; if all
        ''' are empty, or the registry read throws, it returns an empty string. Callers then build
        ''' paths that start with a backslash.
        ''' </summary>
        Public Shared Function GetDataPath() As String
            Try
                Dim programfilespath As String = DataAccess.RegValue(Microsoft.Win32.RegistryHive.LocalMachine, _
                                                                     "SOFTWARE\Trigold\Prospector", _
                                                                     "ProgramDataPath", _
                                                                     "" _
                                                                     )
                ' The versioned keys are only consulted when the unversioned value is missing, so
                ' the newest setting wins.
                If programfilespath = "" Then
                    programfilespath = DataAccess.RegValue(Microsoft.Win32.RegistryHive.LocalMachine, _
                                                               "SOFTWARE\Trigold\Prospector\5_0", _
                                                               "app_path", _
                                                               "" _
                                                               )

                End If

                If programfilespath = "" Then
                    programfilespath = DataAccess.RegValue(Microsoft.Win32.RegistryHive.LocalMachine, _
                                                               "SOFTWARE\Trigold\Prospector\4_2", _
                                                               "app_path", _
                                                               "" _
                                                               )

                End If

                Return programfilespath
            Catch ex As Exception
                Return String.Empty
            End Try
        End Function

        ''' <summary>
        ''' Checking first avoids the exception DeleteFile raises for a missing file on a first run.
        ''' </summary>
        Private Shared Sub KillXmlFile(ByVal QuotesFile As String)
            If My.Computer.FileSystem.FileExists(QuotesFile) Then
                My.Computer.FileSystem.DeleteFile(QuotesFile)
            End If
        End Sub


        ''' <summary>
        ''' Starts from the data path so that, when there is no separate install path, the
        ''' executable is looked for in the data folder.
        ''' </summary>
        Public Shared Function GetProgramPath() As String
            Try
                Dim path As String = GetDataPath()
                Dim programPath As String = DataAccess.RegValue(Microsoft.Win32.RegistryHive.LocalMachine, _
                                                                    "SOFTWARE\Trigold\Prospector", _
                                                                    "ProgramFilesPath", _
                                                                    "" _
                                                                    )
                'The application needs to be pointed at the administration install for the cd path options to work.
                If Not String.IsNullOrEmpty(programPath) Then
                    path = programPath
                End If
                Return path
            Catch ex As Exception
                Return String.Empty
            End Try
        End Function


        ''' <summary>
        ''' Blocks on a modal wait dialog told to watch the quotes file for a write. OK leads to
        ''' reading the results, Cancel records a message, and any other dialog result fails without
        ''' adding to LastError.
        ''' </summary>
        Private Function LauchFormAndWatchforFileWrite(ByVal MortgageDetails As MortgageSourcingInfo) As Boolean
            Dim waitmessage As String = "Please be patient with the trigold application. Press cancel to stop the integration."
            ' Builds the watched path from the directory of the computed quotes path, so it names
            ' the same quotes.xml that getReturndata later reads.
            Dim form As FormWait = New FormWait(waitmessage, Path.GetDirectoryName(QuotesXmlFilePath) & "/quotes.xml", WaitMode.FileWritenTo)
            Dim result As DialogResult = form.ShowDialog
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here
            ' once the result is known.
            form.Dispose()
            If result = DialogResult.OK Then
                Return getReturndata(MortgageDetails)
            ElseIf (result = DialogResult.Cancel) Then
                _LastError &= " Cancelled by user"
                Return False
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Delegates parsing to GetReturnData, which fills its own quote list and message; this
        ''' method copies both back.
        ''' </summary>
        Private Function getReturndata(ByVal MortgageDetails As MortgageSourcingInfo) As Boolean
            Dim rd As New GetReturnData()
            Dim read As Boolean = rd.GetResults(QuotesXmlFilePath, MortgageDetails)
            ' Replaces rather than appends, so earlier messages are lost. A read that finds no
            ' illustration succeeds, and its message tells why.
            _LastError = rd.LastError
            ' The quote list is only taken on success, so a failed read leaves QuoteInformation as
            ' it was.
            If read Then
                _MortgageQuotes = rd.MortgageQuotes
                Return True
            Else
                Return False
            End If
        End Function
    End Class

    ''' <summary>
    ''' Holds the values written to the options file the executable reads on startup. It can only be
    ''' filled and written through the shared CreateXmlFileFromClientData, since its constructor is
    ''' private.
    ''' </summary>
    <System.Serializable()> _
    Friend NotInheritable Class PXIOptions
        Private mMode As String = "import"
        Private mEntryPoint As String = "EditClient"
        Private mID As String
        Private mFilePath As String
        'Session variables
        Private mKFIReference As String
        ''' <summary>
        ''' Always set to True again by CreateXmlFileFromClientData and written in lower case as
        ''' "true".
        ''' </summary>
        Private mReturnNewDataOnly As Boolean = True
        'UserSettings
        Private mADDRHOUSENAMENUMBER As String
        Private mADDRLINE2 As String
        Private mADDRLINE3 As String
        Private mADDRTOWN As String
        Private mADDRCOUNTY As String
        Private mADDRPOSTCODESTART As String
        Private mADDRPOSTCODEEND As String


        Private mName As String
        Private mCompany As String
        Private mTelephone As String
        Private mEmail As String
        Private mFax As String
        Private mMobile As String
        Private mJobTitle As String

        'SourceingFilters
        Private mFixed As Boolean = True
        ''' <summary>
        ''' These filter flags default to True and are only overwritten when the client has a
        ''' mortgage fact find row.
        ''' </summary>
        Private mDiscount As Boolean = True
        Private mCashback As Boolean = True
        Private mOverpayments As Boolean = True

        Public Property ID() As String
            Get
                Return mID
            End Get
            Set(ByVal Value As String)
                mID = Value
            End Set
        End Property

        Public Property FilePath() As String
            Get
                Return mFilePath
            End Get
            Set(ByVal Value As String)
                mFilePath = Value
            End Set
        End Property

        Public Property Mode() As String
            Get
                Return mMode
            End Get
            Set(ByVal Value As String)
                mMode = Value
            End Set
        End Property

        Public Property EntryPoint() As String
            Get
                Return mEntryPoint
            End Get
            Set(ByVal Value As String)
                mEntryPoint = Value
            End Set
        End Property

        Public Property KFIReference() As String
            Get
                Return mKFIReference
            End Get
            Set(ByVal Value As String)
                mKFIReference = Value
            End Set
        End Property

        Public Property ReturnNewDataOnly() As Boolean
            Get
                Return mReturnNewDataOnly
            End Get
            Set(ByVal Value As Boolean)
                mReturnNewDataOnly = Value
            End Set
        End Property

        Public Property ADDRPOSTCODEEND() As String
            Get
                Return mADDRPOSTCODEEND
            End Get
            Set(ByVal Value As String)
                mADDRPOSTCODEEND = Value
            End Set
        End Property

        Public Property ADDRPOSTCODESTART() As String
            Get
                Return mADDRPOSTCODESTART
            End Get
            Set(ByVal Value As String)
                mADDRPOSTCODESTART = Value
            End Set
        End Property

        Public Property ADDRCOUNTY() As String
            Get
                Return mADDRCOUNTY
            End Get
            Set(ByVal Value As String)
                mADDRCOUNTY = Value
            End Set
        End Property

        Public Property ADDRTOWN() As String
            Get
                Return mADDRTOWN
            End Get
            Set(ByVal Value As String)
                mADDRTOWN = Value
            End Set
        End Property

        Public Property ADDRLINE3() As String
            Get
                Return mADDRLINE3
            End Get
            Set(ByVal Value As String)
                mADDRLINE3 = Value
            End Set
        End Property

        Public Property ADDRLINE2() As String
            Get
                Return mADDRLINE2
            End Get
            Set(ByVal Value As String)
                mADDRLINE2 = Value
            End Set
        End Property

        Public Property ADDRHOUSENAMENUMBER() As String
            Get
                Return mADDRHOUSENAMENUMBER
            End Get
            Set(ByVal Value As String)
                mADDRHOUSENAMENUMBER = Value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return mName
            End Get
            Set(ByVal Value As String)
                mName = Value
            End Set
        End Property

        Public Property Company() As String
            Get
                Return mCompany
            End Get
            Set(ByVal Value As String)
                mCompany = Value
            End Set
        End Property

        Public Property Telephone() As String
            Get
                Return mTelephone
            End Get
            Set(ByVal Value As String)
                mTelephone = Value
            End Set
        End Property

        Public Property Email() As String
            Get
                Return mEmail
            End Get
            Set(ByVal Value As String)
                mEmail = Value
            End Set
        End Property

        Public Property Fax() As String
            Get
                Return mFax
            End Get
            Set(ByVal Value As String)
                mFax = Value
            End Set
        End Property

        Public Property Mobile() As String
            Get
                Return mMobile
            End Get
            Set(ByVal Value As String)
                mMobile = Value
            End Set
        End Property

        Public Property JobTitle() As String
            Get
                Return mJobTitle
            End Get
            Set(ByVal Value As String)
                mJobTitle = Value
            End Set
        End Property

        Public Property Fixed() As Boolean
            Get
                Return mFixed
            End Get
            Set(ByVal Value As Boolean)
                mFixed = Value
            End Set
        End Property

        Public Property Discount() As Boolean
            Get
                Return mDiscount
            End Get
            Set(ByVal Value As Boolean)
                mDiscount = Value
            End Set
        End Property

        Public Property Cashback() As Boolean
            Get
                Return mCashback
            End Get
            Set(ByVal Value As Boolean)
                mCashback = Value
            End Set
        End Property

        Public Property Overpayments() As Boolean
            Get
                Return mOverpayments
            End Get
            Set(ByVal Value As Boolean)
                mOverpayments = Value
            End Set
        End Property

        ''' <summary>
        ''' Writes the whole options document into memory, building elements strictly in order. Each
        ''' WriteEndElement closes the most recently opened element, so moving one call changes the
        ''' nesting. A property left as Nothing is written as an empty attribute value.
        ''' </summary>
        Private Function getXml() As MemoryStream
            Dim m As New System.IO.MemoryStream()
            Dim xwp As New XmlTextWriter(m, System.Text.Encoding.UTF8)

            With xwp
                .Indentation = 4
                .Formatting = Xml.Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement("PXIOptions")

                'Integration node
                .WriteStartElement("Integration")
                .WriteAttributeString("ID", ID)
                .WriteAttributeString("FilePath", FilePath)
                .WriteAttributeString("Mode", Mode)
                .WriteAttributeString("EntryPoint", EntryPoint)
                .WriteEndElement()

                'SessionVariables
                .WriteStartElement("SessionVariables")
                .WriteAttributeString("KFIreference", "0")
                ' Lower-cased here, unlike the filter flags below, which keep Boolean.ToString's
                ' "True"/"False" casing.
                .WriteAttributeString("ReturnNewDataOnly", ReturnNewDataOnly.ToString.ToLower)
                .WriteEndElement()

                'SourceingFilters
                .WriteStartElement("SourceingFilters")
                .WriteAttributeString("AllowOverride", "True")
                .WriteStartElement("Types")
                .WriteAttributeString("Fixed", Fixed.ToString)
                .WriteAttributeString("Discount", Discount.ToString)
                .WriteEndElement()
                .WriteStartElement("Filters")
                .WriteAttributeString("Cashback", Cashback.ToString)
                .WriteAttributeString("Overpayments", Overpayments.ToString)
                .WriteEndElement()
                .WriteEndElement()

                'UserSetttings
                .WriteStartElement("UserSettings")
                .WriteAttributeString("Name", Name)
                .WriteAttributeString("Company", Company)
                .WriteAttributeString("ADDRHOUSENAMENUMBER", ADDRHOUSENAMENUMBER)
                .WriteAttributeString("ADDRLINE2", ADDRLINE2)
                .WriteAttributeString("ADDRLINE3", ADDRLINE3)
                .WriteAttributeString("ADDRTOWN", ADDRTOWN)
                .WriteAttributeString("ADDRCOUNTY", ADDRCOUNTY)
                .WriteAttributeString("ADDRPOSTCODESTART", ADDRPOSTCODESTART)
                .WriteAttributeString("ADDRPOSTCODEEND", ADDRPOSTCODEEND)
                .WriteAttributeString("Telephone", Telephone)
                .WriteAttributeString("Email", Email)
                .WriteAttributeString("Fax", Fax)
                .WriteAttributeString("Mobile", Mobile)
                .WriteAttributeString("ShowCompanyName", "True")
                .WriteAttributeString("DontDisplayAds", "False")
                .WriteAttributeString("ShowCompliancePrompts", "False")
                .WriteAttributeString("AlwaysUseFactFindFilters", "True")
                .WriteAttributeString("ServiceLevel", "0")
                .WriteEndElement()

                'end of PXIOptions
                .WriteEndElement()

                'end of document
                .WriteEndDocument()
                ' Closing the writer also closes the MemoryStream, but ToArray still works on a
                ' closed MemoryStream, which writeXMLFile relies on.
                .Flush()
                .Close()
            End With
            Return m
        End Function

        ''' <summary>
        ''' FileMode.Create truncates an existing file, so the options file never keeps content from
        ''' an earlier run. The Finally block closes the stream even when the write fails.
        ''' </summary>
        Private Sub writeXMLFile(ByVal Filename As String)
            Dim file As New FileStream(Filename, FileMode.Create)
            Try
                Dim w As New BinaryWriter(file)
                w.Write(getXml.ToArray)
                w.Close()
            Catch ex As Exception
                Throw ex
            Finally
                file.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Builds the options from the current user's row and the client's fact find. The client
        ''' data is run through the transform before the file is written, because getXml reads
        ''' FilePath. The user lookup assumes CurrentUserRef exists in the users table; a missing
        ''' row fails on the first property read.
        ''' </summary>
        Public Shared Sub CreateXmlFileFromClientData(ByVal ClientData As Client, ByVal destinationFile As String, ByRef MortgageDetails As MortgageSourcingInfo)
            Dim u As UserData.UsersRow = ClientData.UserDataDS.Users.FindByUserRef(ClientData.CurrentUserRef)

            Dim x As New PXIOptions

            With x
                .Name = u.User_Name
                .Company = u.Company_Name
                .ID = ClientData.SystemData.GetValue("TrigoldIntegration", "thekey")
                Dim HouseNameNumber As New Regex("^\d+\w{0,2} ")

                If HouseNameNumber.IsMatch(u.Address_Line1) Then
                    Dim m As MatchCollection = HouseNameNumber.Matches(u.Address_Line1)
                    .ADDRHOUSENAMENUMBER = m(0).Value
                    .ADDRLINE2 = u.Address_Line1.Substring(m(0).Value.Length)
                    .ADDRLINE3 = u.Address_Line2
                Else
                    .ADDRHOUSENAMENUMBER = u.Address_Line1
                    .ADDRLINE2 = u.Address_Line2
                End If
                .ADDRTOWN = u.Address_Line3
                .ADDRCOUNTY = u.Address_Line4
                ' Splits on single spaces. "AB1 2CD" gives a start of "AB1" and an end of "2CD". A
                ' postcode with no space leaves the end unset, and an empty postcode gives one
                ' empty part.
                Dim s() As String = u.Post_Code.Split(" "c)
                If s.Length > 0 Then .ADDRPOSTCODESTART = s(0)
                If s.Length > 1 Then .ADDRPOSTCODEEND = s(1)
                .Telephone = u.Work_Tel
                .Email = u.Email
                .Fax = u.Fax
                .Mobile = u.Mobile_Tel
                .JobTitle = u.Job_Title


                .ReturnNewDataOnly = True

                ' Without a fact find row, the filters keep their True defaults rather than being
                ' read from preferences.
                If ClientData.DB.ffMortgage.Rows.Count > 0 Then
                    .Fixed = toBool(ClientData.MortgageFactFindRow().Pref_FixCosts)
                    .Discount = toBool(ClientData.MortgageFactFindRow().Pref_Discount)
                    .Cashback = toBool(ClientData.MortgageFactFindRow().Pref_Cashback)
                    .Overpayments = toBool(ClientData.MortgageFactFindRow().Pref_PayOff)
                End If
                ' The options file carries the path of the transformed temp file, so the
                ' executable reads the client data from there.
                .FilePath = CreateTransformedClientDataFileForTrigold(ClientData, MortgageDetails)
                .writeXMLFile(destinationFile)
            End With
        End Sub

        ''' <summary>
        ''' Only "no" and "yes", in any case, are recognised. Any other text falls out of the If and
        ''' returns the Boolean default, False.
        ''' </summary>
        Private Shared Function toBool(ByVal s As String) As Boolean
            If s.ToLower = "no" Then
                Return False
            ElseIf s.ToLower = "yes" Then
                Return True
            End If
        End Function

        ''' <summary>
        ''' Writes the DataSet to one temp file and transforms it with the configured XSLT into a
        ''' second temp file, whose path is returned. Neither temp file is deleted here, since the
        ''' executable reads the second one after this returns.
        ''' </summary>
        Private Shared Function CreateTransformedClientDataFileForTrigold(ByRef ClientData As Client, ByVal MortgageDetails As MortgageSourcingInfo) As String
            Dim transform As New XslCompiledTransform()
            Dim XmlFilePath As String = Path.GetTempFileName()
            Dim ds As DataSet = GetDataSet(ClientData, MortgageDetails)
            ds.WriteXml(XmlFilePath)
            Dim transformedPath As String = Path.GetTempFileName()
            transform.Load(FileLocations.ConfigFilePath & "IntegrationTrigold.xslt")
            transform.Transform(XmlFilePath, transformedPath)
            Return transformedPath
        End Function

        ''' <summary>
        ''' Copies rows into a fresh dataset so the client's own tables are untouched. It expects at
        ''' least one row in Client and Client2, since row 0 is read without a check, while the fact
        ''' find tables are optional.
        ''' </summary>
        Private Shared Function GetDataSet(ByRef ClientData As Client, ByRef MortgageDetails As MortgageSourcingInfo) As DataSet
            Dim c As Client = ClientData
            Dim ds As New ClientDataSet
            ds.Client.ImportRow(ClientData.DB.Client.Rows(0))
            ds.Client2.ImportRow(c.DB.Client2.Rows(0))
            If c.DB.ffMortgage.Rows.Count > 0 Then
                ds.ffMortgage.ImportRow(c.MortgageFactFindRow())
            End If
            If c.DB.ffProperty.Rows.Count > 0 Then
                ds.ffProperty.ImportRow(c.PropertyFactFindRow())
            End If

            ' Despite its name this holds the count of current mortgages; only the first one's id
            ' is used below.
            Dim curMortRowIndex As Integer = c.GetCurrentMort().Length
            ' Clone copies the schema without rows, and renaming keeps these tables from clashing
            ' with the ClientProducts and MortgageDetails names already in the dataset. They are
            ' added even when empty, so the XML always has the same tables.
            Dim curMort As DataTable = c.DB.ClientProducts.Clone()
            curMort.TableName = "CurrentMortgage"
            Dim curMortDetails As DataTable = c.DB.MortgageDetails.Clone()
            curMortDetails.TableName = "CurrentMortgageDetails"
            ' With no current mortgage, both tables stay empty, so the transform sees no current
            ' mortgage rows.
            If curMortRowIndex > 0 Then
                Dim currentMortgageId As String = CStr(c.GetCurrentMort()(0).Item("id"))
                Dim curMortRow As ClientDataSet.ClientProductsRow = c.DB.ClientProducts.FindByClientRefID(c.ClientRef, currentMortgageId)
                Dim curMortDetailsRow As ClientDataSet.MortgageDetailsRow = c.DB.MortgageDetails.FindByClientRefID(c.ClientRef, currentMortgageId)
                curMort.ImportRow(curMortRow)
                curMortDetails.ImportRow(curMortDetailsRow)
            End If
            ds.Tables.Add(curMort)
            ds.Tables.Add(curMortDetails)

            ' Merging brings in the MortgageInfo table built from the sourcing request, so the
            ' transform gets client and request data in one document.
            ds.Merge(GetDataSetFromMortgageSourcingInfo(MortgageDetails))
            ds.AcceptChanges()
            ' AcceptChanges marks all rows unchanged, and ExcludeSchema keeps the schema out of
            ' the serialized form.
            ds.SchemaSerializationMode = SchemaSerializationMode.ExcludeSchema
            IntegrationsDiagnostics.DisplayTrigoldClientDataDebugging(ds)
            Return ds

        End Function


        ''' <summary>
        ''' The StreamWriter overwrites the target file; the explicit Close is harmless because
        ''' Using disposes the writer as well.
        ''' </summary>
        Private Shared Sub CreateXmlFileFromMortageSourcingInfo(ByRef MortgageDetails As MortgageSourcingInfo, ByVal file As String)

            Dim xmlSerialiser As New Xml.Serialization.XmlSerializer(GetType(MortgageSourcingInfo))
            Using xmlStream As New IO.StreamWriter(file)
                xmlSerialiser.Serialize(xmlStream, MortgageDetails)
                xmlStream.Close()
            End Using

        End Sub


        ''' <summary>
        ''' Round-trips the request object through an XML file so ReadXml can infer tables from it.
        ''' Any failure is shown in a message box and the possibly empty dataset is still returned,
        ''' so the merge in GetDataSet just adds nothing.
        ''' </summary>
        Private Shared Function GetDataSetFromMortgageSourcingInfo(ByRef MortgageDetails As MortgageSourcingInfo) As DataSet
            Dim ds As New DataSet()
            Dim tempFile As String = ""
            Dim file As String = ""
            Try
                tempFile = My.Computer.FileSystem.GetTempFileName()
                ' GetTempFileName creates an empty .tmp file. The .xml path is a second, separate
                ' file, so both are deleted below.
                file = IO.Path.ChangeExtension(tempFile, "xml")
                CreateXmlFileFromMortageSourcingInfo(MortgageDetails, file)
                Dim Doc As New Xml.XmlDocument
                ' Loading into an XmlDocument parses the file fully before ReadXml runs, so
                ' malformed output throws here and ends in the message box.
                Doc.Load(file)
                ds.ReadXml(file)
                ' ReadXml creates tables in document order, so the first table is renamed for the
                ' transform to find.
                ds.Tables(0).TableName = "MortgageInfo"
            Catch ex As Exception
                DataAccess.MsgBox(ex.ToString(), MsgBoxStyle.Information, "The Key")
            End Try
            ' These deletes run after the Try, whether or not it failed. They are guarded because
            ' the paths stay empty if GetTempFileName itself throws.
            If IO.File.Exists(tempFile) Then IO.File.Delete(tempFile)
            If IO.File.Exists(file) Then IO.File.Delete(file)
            Return ds
        End Function


        ''' <summary>
        ''' Being private, this confines construction to CreateXmlFileFromClientData.
        ''' </summary>
        Private Sub New()
        End Sub

    End Class
End Namespace
