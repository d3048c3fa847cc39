' Connects the CRM to an external mortgage program through its executable, its mte.mdb database
' and several late-bound COM objects. StartMTE builds a command line, runs the program and waits;
' PullBackMTEdata then walks the program's data grid to record form status and import the
' extracted PDFs into a client. ImportClientsFromMBCDB lists clients from mbcdb.mdb, and for each
' chosen client has a COM object stage the record. GetFromAppsTmp copies the staged fields into a
' new client and mortgage product, and ImportDocuments pulls archived zips that ProccessARCfile
' unpacks and imports. StartMTE stores m_mblClientID for PullBackMTEdata, and the import stores
' m_CDB and m_clientRec2 for ProccessARCfile, so those calls must come in that order.
Imports System.IO
Imports System.Xml
Imports crmDBA


Namespace MBLapplication
Public Class MTE
    ''' <summary>
    ''' Client that ProccessARCfile imports documents into. ImportClientsFromMBCDB sets it before
    ''' any archive is processed, and ImportDocuments reads its first Client row when it searches by
    ''' applicant name.
    ''' </summary>
    Public m_CDB As Client
    Public m_mortRec As ClientDataSet.MortgageDetailsRow
    ''' <summary>
    ''' Client ID in the external grid. StartMTE sets it from the link database when a main ID is
    ''' given, PullBackMTEdata finds rows by it, and the default 0 keeps -CR off the command line.
    ''' </summary>
    Public m_mblClientID As Integer
    ''' <summary>
    ''' First Client2 row, captured by GetFromAppsTmp. ProccessARCfile reads its null flags to
    ''' decide whether to stamp completion dates, so it must be set before an archive is processed.
    ''' </summary>
    Private m_clientRec2 As ClientDataSet.Client2Row
    ''' <summary>
    ''' Filled by ProccessARCfile from merge.xml and exposed through QuoteInformation. There is one
    ''' instance per MTE object, so each archive processed overwrites the fields the previous one
    ''' set.
    ''' </summary>
    Dim _MortgageSelected As New MortgageQuote
    ''' <summary>
    ''' Value type: List.IndexOf compares every field, so a form is a duplicate only when both Name
    ''' and FormID match. toString returns Name, which is what list controls display.
    ''' </summary>
    Structure MTEform
        Dim Name As String
        Dim FormID As Integer
        Overrides Function toString() As String
            toString = Name
        End Function
    End Structure
    ''' <summary>
    ''' When True, ProccessARCfile also imports the archive's rfr PDF under the description RWL and
    ''' stamps RWLCompleted if it is still empty.
    ''' </summary>
    Public ImportRWL As Boolean
    ''' <summary>
    ''' Holds the three lists that ProccesMTELINKfle fills, chosen by the formtype that the
    ''' mblMTEForms object reports for each form ID.
    ''' </summary>
    Class MTEforms
        Public KFI As New List(Of MTEform)
        Public AIP As New List(Of MTEform)
        Public FAF As New List(Of MTEform)
    End Class
    Enum ClientIDOptions
        DontUseClientID = 0
        CreateNewClientBrokerNextNumber = 1
        CreateNewClientKeyNextNumber = 2
    End Enum

    ''' <summary>
    ''' Relative to linkInfo.MBL_datapath, and GetInstallPath checks for the same relative path.
    ''' </summary>
    Const MTE_EXE = "\IQ2\mbiqu32.exe"

    ReadOnly Property QuoteInformation() As MortgageQuote
        Get
            Return _MortgageSelected
        End Get
    End Property
    Private _LastError As String
    ReadOnly Property LastError() As String
        Get
            Return _LastError
        End Get
    End Property
    ''' <summary>
    ''' Builds the command-line switches, writes the protocol.ini entry, then starts the program and
    ''' blocks until the wait form closes. Example: userID "u1", password "pw", selectForm 12, no
    ''' IDs and TrackAll False gives " -U u1 -M pw -Q 0012". It returns False when the main ID is
    ''' unknown or the program cannot be started.
    ''' </summary>
    Function StartMTE(ByVal linkInfo As Links, ByVal userID As String, ByVal password As String, ByVal selectForm As Integer, ByVal mainID As String, ByVal TrackAll As Boolean, ByVal ImportAIPmainID As String) As Boolean

        Dim Parms As String
        Parms = ""
        ' The -M password switch goes out only with a user ID; with an empty user ID neither
        ' switch is sent.
        If userID.Length > 0 Then Parms = " -U " & userID & " -M " & password

        ' TrackAll sends only -TA, so selectForm, mainID and ImportAIPmainID are all ignored in
        ' that mode.
        If TrackAll Then
            Parms &= " -TA"
        Else
            If selectForm > 0 Then
                ' The "0000" format pads the form ID to four digits, for example 7 becomes "0007".
                Parms &= " -Q " & selectForm.ToString("0000")
            End If
            If mainID <> "" Then
                'get MTE clientID from mtelink DB
                m_mblClientID = GetMTEClientID(linkInfo, mainID)
                ' GetMTEClientID returns -1 when the DLL will not load, the database will not open
                ' or the main ID is not found. All three cases end here with this message, and
                ' Exit Function leaves the Boolean result False.
                If m_mblClientID = -1 Then
                    DataAccess.MsgBox("This form was created on a different machine, please go to the machine where the form was created if you wish to edit it.", MsgBoxStyle.Information, "The Key")
                    Exit Function
                End If
                Parms &= " -E " & mainID
            End If
            If ImportAIPmainID <> "" Then
                Parms &= " -DI " & ImportAIPmainID
            End If
            ' When mainID is empty, m_mblClientID still holds any value from an earlier call on
            ' this instance, and that value still adds -CR.
            If m_mblClientID > 0 Then Parms &= " -CR " & m_mblClientID.ToString
        End If

        'make sure the protocol.ini file exists and has the correct appname
        Dim iniFile As New IniFile(linkInfo.MBL_datapath & "\IQ2\config\protocol.ini")
        ' The entry is written before the process is launched, so the file exists with this
        ' APPNAME when the program starts.
        iniFile.WriteString("CTP", "APPNAME", "The Key")

        Try 'start MTE
            Dim p As New ProcessStartInfo
            p.WindowStyle = ProcessWindowStyle.Normal
            p.WorkingDirectory = linkInfo.MBL_datapath
            p.FileName = linkInfo.MBL_datapath & MTE_EXE
            p.Arguments = Parms

            ' Process.Start runs inside the Try, so a missing executable lands in the Catch.
            ' ShowDialog keeps the caller waiting while the wait form holds the started process.
            Dim frmW As New FormWait("Waiting for MTE to finish", Process.Start(p))
            frmW.ShowDialog()
            frmW = Nothing
            Return True

        Catch ex As Exception
            ' Every start failure is logged with the same fixed text, and ex.Message is discarded.
            DataAccess.LogError("Error starting MTE, please check MTE is installed correctly")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Reads the Location value under HKLM\SOFTWARE\MBL and appends "\MBL". It returns that folder
    ''' only when the executable exists beneath it, for example "C:\Apps" is checked as
    ''' "C:\Apps\MBL\IQ2\mbiqu32.exe". A missing value, a missing exe or any exception gives "".
    ''' </summary>
    Shared Function GetInstallPath() As String
        'checks the registry for the MBL install dir
        Try
            Dim s As String
            s = DataAccess.RegValue(Microsoft.Win32.RegistryHive.LocalMachine, "SOFTWARE\MBL", "Location", "")
            If s <> "" Then
                s = s & "\MBL"
                If Dir(s & "\IQ2\mbiqu32.exe") <> "" Then
                    Return s
                Else
                    Return ""
                End If
            Else
                Return ""
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns "" only when the COM object cannot be created. Otherwise it returns the value that
    ''' GetEntry gives for entry 377, converted to String.
    ''' </summary>
    Shared Function GetBrokerSiteRef() As String
        Dim obj As Object
        Try
            obj = CreateObject("mblAppsTmp.mblApps")
        Catch ex As Exception
            Return ""
        End Try

        obj = obj.GetEntry(377)
        Return obj
    End Function


    ''' <summary>
    ''' Connects the COM data object to mte.mdb and positions it on the row whose MainId equals
    ''' MainID, then returns that row's ClientId. Every failure returns -1, so callers cannot tell a
    ''' missing row from a load or connect error.
    ''' </summary>
    Private Function GetMTEClientID(ByVal linkInfo As Links, ByVal MainID As String) As Integer

        'open mte DB and find correct mailing ID
        Dim cliILS As Object
        Try
            cliILS = CreateObject("mblMTEData.Data")
        Catch ex As Exception
            ' Only this failure path records _LastError. A failed connect shows a message box
            ' instead, and a missing row reports nothing.
            _LastError = "Error loading MTE data dll" & vbCrLf & ex.Message
            Return -1
        End Try

        If cliILS.Grid.Connect(linkInfo.MBL_datapath & "\IQ2\Data\mte.mdb") Then
            Dim bOK As Boolean = cliILS.Grid.Find(MainID, "MainId")
            If bOK Then
                Return cliILS.Grid.Data.ClientId
            Else
                Return -1
            End If
        Else
            DataAccess.MsgBox("Error opening MTE database", MsgBoxStyle.Information, "The Key")
            Return -1

        End If
    End Function
    ''' <summary>
    ''' Imports the results the external program left in mte.mdb. TrackAll records form status for
    ''' rows from the current grid position to the end. Otherwise it uses m_mblClientID from
    ''' StartMTE to extract and import PDFs per row and to return the last row's CaseId through
    ''' CaseReference. If Connect fails, the function reaches its end and returns False.
    ''' </summary>
    Function PullBackMTEdata(ByVal linkInfo As Links, ByVal productID As String, ByVal client As crmDBA.Client, ByRef CaseReference As String, ByVal TrackAll As Boolean) As Boolean
        Dim cliILS As Object
        Try
            cliILS = CreateObject("mblMTEData.Data")
        Catch ex As Exception
            _LastError = "Error loading MTE data dll" & vbCrLf & ex.Message
            Return False
        End Try
        If cliILS.Grid.Connect(linkInfo.MBL_datapath & "\IQ2\Data\mte.mdb") Then

            'see if the mailing has got a document in it
            Dim bOK As Boolean
            If TrackAll Then
                'Go through each one on keyID)
                Dim strMailType As String
                ' No Find is done in this mode, so the walk starts wherever Connect leaves the
                ' grid cursor and runs to EOF.
                While cliILS.Grid.EOF <> True
                    ' AppType codes map as 1 to AIP, 2 to FAF and 3 to KFI, and the same mapping
                    ' is used in the per-client loop below.
                    Select Case cliILS.Grid.Data.AppType
                        Case 1
                            strMailType = "AIP"
                        Case 2
                            strMailType = "FAF"
                        Case 3
                            strMailType = "KFI"
                    End Select

                    ' The final argument is True here and False in the per-client branch, which
                    ' separates rows recorded by a full track from rows pulled back for one
                    ' client.
                    client.UpdateMTEform(productID, cliILS.Grid.Data.MainId, strMailType, cliILS.Grid.Data.LenderName, cliILS.Grid.Data.DateTime, cliILS.Grid.Data.Status, cliILS.Grid.Data.TransmissionStatus, cliILS.Grid.Data.Description, True)
                    cliILS.Grid.MoveNext()
                End While

                Return True
            Else


                ' Find leaves the cursor on the first row for this client, and the loop below then
                ' reads forward from it.
                bOK = cliILS.Grid.Find(m_mblClientID.ToString, "ClientId")
                If bOK Then
                    Dim tmpDir As String

                    tmpDir = System.IO.Path.GetTempPath

                    While cliILS.Grid.EOF <> True

                        ' The walk stops at the first row with another ClientId, so it relies on
                        ' one client's rows sitting next to each other after the found row.
                        If cliILS.Grid.Data.ClientId <> m_mblClientID Then Exit While

                        'create folder
                        Dim FullPath As String = tmpDir & "mteForms"

                        ' CreateDirectory does nothing if the folder already exists. Errors are
                        ' swallowed, and a real failure shows up as a GetDataFile failure.
                        Try
                            IO.Directory.CreateDirectory(FullPath)
                        Catch ex As Exception

                        End Try


                        ' Extracts the current row's PDF files into the temp folder; every file
                        ' then found in that folder is imported.
                        bOK = cliILS.Grid.GetDataFile(FullPath, "*.PDF")
                        If bOK Then
                            Dim files() As String
                            Dim filename As String
                            Dim fileNum As Integer
                            files = Directory.GetFiles(FullPath)

                            For fileNum = 0 To files.Length - 1
                                filename = files(fileNum)
                                ' A file named 0000.pdf takes the row's own Description. Other
                                ' files are labelled by AppType, with 2 giving "Lender produced
                                ' KFI" and anything else "Lender returned document".
                                If Path.GetFileName(filename) = "0000.pdf" Then
                                    client.ImportDoc(filename, cliILS.Grid.Data.Description, productID, , True)
                                ElseIf cliILS.Grid.Data.AppType = 2 Then
                                    client.ImportDoc(filename, "Lender produced KFI", productID, , True)
                                Else
                                    client.ImportDoc(filename, "Lender returned document", productID, , True)
                                End If
                            Next fileNum

                            ' This is overwritten for each row, so the caller receives the CaseId
                            ' of the last row processed.
                            CaseReference = cliILS.Grid.Data.CaseId

                        Else
                            ' An extraction failure stops the whole walk. Documents already
                            ' imported for earlier rows stay on the client.
                            _LastError = "Failed to get application form" & cliILS.Grid.ErrorDesc
                            Return False
                        End If
                        'delete folder

                        Try
                            ' Directory.Delete without the recursive flag removes only an empty
                            ' folder; any error is swallowed.
                            IO.Directory.Delete(FullPath)
                        Catch ex As Exception

                        End Try

                        Dim strMailType As String
                        Select Case cliILS.Grid.Data.AppType
                            Case 1
                                strMailType = "AIP"
                            Case 2
                                strMailType = "FAF"
                            Case 3
                                strMailType = "KFI"
                        End Select

                        ' Status is recorded after the documents are imported, and the cursor then
                        ' moves to the next row.
                        client.UpdateMTEform(productID, cliILS.Grid.Data.MainId, strMailType, cliILS.Grid.Data.LenderName, cliILS.Grid.Data.DateTime, cliILS.Grid.Data.Status, cliILS.Grid.Data.TransmissionStatus, cliILS.Grid.Data.Description, False)


                        cliILS.Grid.MoveNext()
                    End While
                    Return True

                Else
                    ' Find failed, so the client has no rows and the message records the grid's
                    ' ErrorDesc.
                    _LastError = "Unable to load MTE DB" & cliILS.Grid.ErrorDesc
                    Return False
                End If
            End If
        End If
    End Function


#Region " Client Import "

    ''' <summary>
    ''' Shows the external clients in a grid for the user to tick, then for each chosen client
    ''' stages the record through the COM object, creates a client and mortgage product, fills them
    ''' through GetFromAppsTmp, imports archived documents and saves. m_CDB is set first because
    ''' ProccessARCfile, reached through ImportDocuments, imports into it.
    ''' </summary>
    Public Sub ImportClientsFromMBCDB(ByVal g_links As Links, ByRef cd As Client)
        m_CDB = cd

        'Check if MBL Cd.interface is installed and created an instance
        Dim clientData As Object
        Try
            ' The COM object is created before anything is read, so a missing install ends the
            ' import before the database is opened.
            clientData = CreateObject("MBLCDBinterface.CDBAppsTmp")
        Catch ex As Exception
            DataAccess.MsgBox("Mortgage Brian not installed, unable to start link (missing MBL CDBinterface)", MsgBoxStyle.Information, "The Key")
            Exit Sub
        End Try

        Dim ldbSetting As New crmDBA.DataAccess.DBSetting
        ldbSetting.Method = "MSJET"
        ' Jet OLE DB connection to mbcdb.mdb under the data path, read through DBdata.
        ldbSetting.ConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & g_links.MBL_datapath & "\cdb\mbcdb.mdb"


        Dim dsMBL As New DataSet
        Try
            ' Only the ID, name and date of birth are loaded for the picker. The table is copied
            ' and renamed "MBL" so that SetDataBinding can bind to it by that name.
            Dim dbdata As New DBdata("select [Client_ID],[LongName (Client)],[DOB (Client)#] from [client details]", ldbSetting)
            dsMBL = dbdata.ds.Copy
            dsMBL.Tables(0).TableName = "MBL"
        Catch ex As Exception
            DataAccess.MsgBox("Import Error " & ex.Message, MsgBoxStyle.Information, "The Key")
            Exit Sub
        End Try

        Dim clList As New ClientList
        'Add column to visible table to indicate if row should be imported
        Dim coln As New Data.DataColumn
        coln.Caption = "Import"
        coln.DefaultValue = False
        coln.ColumnName = "Import"
        coln.DataType = Type.GetType("System.Boolean")
        dsMBL.Tables(0).Columns.Add(coln)
        'Assign datasource to dataGrid on clList
        clList.DataGrid1.CaptionText = "GalnoRix"
        clList.DataGrid1.SetDataBinding(dsMBL, "MBL")

        Dim bdoAll As Boolean = False
        ' Yes means import all after an OK/Cancel check, and Cancel exits. Any other result
        ' imports only the ticked rows.
        Select Case clList.ShowDialog()

            Case DialogResult.Yes
                'Do the ALL (Boolean), import for all rows
                Dim resl As MsgBoxResult = DataAccess.MsgBox("Are you sure you wish to import all " & CStr(dsMBL.Tables(0).Rows.Count) & " clients", MsgBoxStyle.OkCancel, "The Key")
                If resl <> MsgBoxResult.Ok Then Exit Sub
                bdoAll = True
            Case DialogResult.Cancel
                Exit Sub
        End Select

        Dim lpBar As New ProgressBar()
        lpBar.Show()

        Dim rw As Data.DataRow
        Dim ilsID As Integer


        Dim iCount As Long = 0

        Dim iTotal As Long = 0
        'Count all rows which will be imported
        For Each rw In dsMBL.Tables(0).Rows
            If bdoAll Then
                rw("import") = True
            End If
            If rw("import") Then
                iTotal = iTotal + 1
            End If
        Next
        'Loop through selected rows to process the linking child table rows
        Dim importResult As Integer
        For Each rw In dsMBL.Tables(0).Rows
            If rw("import") = True Then
                ilsID = rw("Client_ID")
                'Returns new TMP ID
                importResult = clientData.CDBtoAppsTmp(ilsID)
                Select Case importResult
                    Case 0
                        'GalnoRix client imported into TMP database
                        '1. Open new TMP record with client title
                        cd.CreateClient("Mr", "", "MBL " & CStr(ilsID), "", "", "")
                        '2. Create product with mortgage details
                        Dim prodRef As String
                        ' The returned product reference is the key that CreateMort and
                        ' GetFromAppsTmp use to find this product's rows.
                        prodRef = cd.CreateProduct("Mortgage", False, , "Enquiry")
                        cd.CreateMort(prodRef)
                        If GetFromAppsTmp(cd, prodRef) Then
                            ' The external ID here is always above zero, so ImportDocuments
                            ' searches the archive by client ID and not by applicant name.
                            ImportDocuments(ilsID, prodRef)
                            'Save client details
                            If Not cd.Save(False, , True) Then
                                DataAccess.LogError("Save client failed")
                                GoTo CloseProgress
                            End If

                        Else
                            'Error retrieving client information from TMP table
                            GoTo CloseProgress
                        End If

                    Case Else

                        ' OK skips this client and carries on with the next row; Cancel stops the
                        ' run.
                        Dim resl As MsgBoxResult = DataAccess.MsgBox("Error loading client " & rw("Client_ID") & clientData.LastErrorDesc, MsgBoxStyle.OkCancel, "Import Error")
                        If resl = MsgBoxResult.Cancel Then GoTo CloseProgress

                End Select
                ' The count also grows for skipped clients, so the bar tracks rows handled.
                ' Example: with iTotal 4, the third row gives 100 / 4 * 3 = 75.
                iCount = iCount + 1
                lpBar.updateBar(100 / iTotal * iCount)
            End If
        Next

        lpBar.updateBar(100)
        DataAccess.MsgBox("Import Complete", MsgBoxStyle.Information, "The Key")

' Reached by normal completion and by every GoTo, so the progress bar is closed on each of those
' paths.
CloseProgress:
        lpBar.Close()

    End Sub

    ''' <summary>
    ''' Matches without regard to case, so "Owner Occupier" gives "Owner". Any value other than the
    ''' three listed maps to "".
    ''' </summary>
    Private Function ConvertFromMblResidentialStatus(ByVal input As String) As String

        Select Case input.ToLower
            Case "owner occupier"
                Return "Owner"
            Case "tenant"
                Return "Private tenant"
            Case "living with parents"
                Return "Living with parents"
            Case Else

        End Select
        Return ""
    End Function

    ''' <summary>
    ''' This copies the temporary apps record into client.DB.Client(0) and Client2(0), and the
    ''' mortgage details into the product prodRef, which the caller has created. It returns
    ''' False when OpenFile fails or when the user cancels after a contact save error.
    ''' </summary>
    Private Function GetFromAppsTmp(ByRef client As crmDBA.Client, ByVal prodRef As String) As Boolean
        Dim appsTmp As Object
        'Use late binding to CreateObject(mblAppsTmp.mblApps)
        appsTmp = CreateObject("mblAppsTmp.mblApps")

        ' OpenFile must succeed before any GetEntry read. The Try starts after this check, so
        ' CloseFile runs only for a file that was opened.
        If Not appsTmp.OpenFile Then
            DataAccess.LogError("Error opening mblAppsTmp file")
            Return False
        End If
        Try

        Dim strNewValNext As String
        Dim strNewTitle As String
        Dim objAgeNext As Object
        Dim strNewAddPC As String
        Dim appsTmpRef As ClientDataSet.ClientRow
        Dim intSec As Integer
        Dim mtgNew As ClientDataSet.MortgageDetailsRow
        Dim intTerm As Integer
        Dim intLoan As Integer
        Dim intDeposit As Integer
        Dim intValuation As Integer
        Dim strAddPC As String
        Dim intYearHouse As Integer
        Dim IntBedrooms As Integer
        Dim intTmpValue As Integer
        Dim clntMbl As crmDBA.Contacts
        Dim strIntroCompName As String
        Dim strIntroPostCode As String
        Dim Ids1 As crmDBA.ContactData.ContactsDataTable
        Dim strSolictFirmName As String
        Dim strSolictPostcode As String
        Dim Ids2 As crmDBA.ContactData.ContactsDataTable
        Dim strAgentName As String
        Dim strAgentPostCode As String
        Dim Ids3 As crmDBA.ContactData.ContactsDataTable


        ' Row 0 is the client row that CreateClient made just before this call, and it is filled
        ' field by field from numbered entries.
        appsTmpRef = client.DB.Client(0)
        appsTmpRef.Salutation = appsTmp.GetEntry(22)
        strNewTitle = appsTmp.GetEntry(3)
        ' Title and every postcode are cut to 10 characters, for example "Reverend Doctor" becomes
        ' "Reverend D".
        If (strNewTitle.Length > 10) Then strNewTitle = strNewTitle.Substring(0, 10)
        appsTmpRef.Title_1 = strNewTitle
        appsTmpRef.Surname_1 = appsTmp.GetEntry(4)
        appsTmpRef.FirstName_1 = appsTmp.GetEntry(5)

        strNewValNext = appsTmp.GetEntry(7)
        ' DOB is set only when the entry parses as a date; otherwise the field keeps its current
        ' value.
        If IsDate(strNewValNext) Then appsTmpRef.DOB_1 = CDate(strNewValNext)
        objAgeNext = appsTmp.GetEntry(8)
        ' The age is copied only when the COM object returns a Byte; any other type leaves AgeNext
        ' unchanged.
        If objAgeNext.GetType Is GetType(Byte) Then
            appsTmpRef.AgeNext_1 = CByte(objAgeNext)

        End If
        appsTmpRef.Title_2 = appsTmp.GetEntry(12)
        appsTmpRef.Surname_2 = appsTmp.GetEntry(13)
        appsTmpRef.FirstName_2 = appsTmp.GetEntry(14)

        strNewValNext = appsTmp.GetEntry(16)
        If IsDate(strNewValNext) Then appsTmpRef.DOB_2 = CDate(strNewValNext)
        objAgeNext = appsTmp.GetEntry(17)
        If objAgeNext.GetType Is GetType(Byte) Then
            appsTmpRef.AgeNext_2 = CByte(objAgeNext)

        End If
        appsTmpRef.PresentAddress_Line1_1 = appsTmp.GetEntry(23)
        appsTmpRef.PresentAddress_Line2_1 = appsTmp.GetEntry(24)
        appsTmpRef.PresentAddress_Line3_1 = appsTmp.GetEntry(25)
        appsTmpRef.PresentAddress_Line4_1 = appsTmp.GetEntry(26)

        strNewAddPC = appsTmp.GetEntry(27)
        If strNewAddPC.Length > 10 Then strNewAddPC = strNewAddPC.Substring(0, 10)
        appsTmpRef.PresentAddress_PostCode_1 = strNewAddPC
        m_clientRec2 = client.DB.Client2(0)
        ' Client2 may have no row, and every Client2 assignment below is guarded by this check.
        If Not m_clientRec2 Is Nothing Then
            Dim t = appsTmp.GetEntry(284)
            ' A non-date value sets the column to null, so an earlier value is not carried over.
            If IsDate(t) Then
                m_clientRec2.PresentAddress_DateMoved_1 = CDate(t)
            Else
                m_clientRec2.SetPresentAddress_DateMoved_1Null()
            End If
        End If

        appsTmpRef.Home_Tel_No_1 = appsTmp.GetEntry(28)
        appsTmpRef.Work_Tel_No_1 = appsTmp.GetEntry(29)
        appsTmpRef.Mobile_Tel_No_1 = appsTmp.GetEntry(30)

        appsTmpRef.PresentAddress_Line1_2 = appsTmp.GetEntry(206)
        appsTmpRef.PresentAddress_Line2_2 = appsTmp.GetEntry(207)
        appsTmpRef.PresentAddress_Line3_2 = appsTmp.GetEntry(208)
        appsTmpRef.PresentAddress_Line4_2 = appsTmp.GetEntry(209)

        strNewAddPC = appsTmp.GetEntry(210)
        If strNewAddPC.Length > 10 Then strNewAddPC = strNewAddPC.Substring(0, 10)
        appsTmpRef.PresentAddress_PostCode_2 = strNewAddPC


        If Not m_clientRec2 Is Nothing Then
            Dim t = (appsTmp.GetEntry(319))
            If IsDate(t) Then
                m_clientRec2.PresentAddress_DateMoved_2 = CDate(t)
            Else
                m_clientRec2.SetPresentAddress_DateMoved_2Null()
            End If
        End If

        appsTmpRef.Home_Tel_No_2 = appsTmp.GetEntry(211)
        appsTmpRef.Work_Tel_No_2 = appsTmp.GetEntry(212)
        appsTmpRef.Mobile_Tel_No_2 = appsTmp.GetEntry(213)
        ' The entry is a bit set. 1 and 2 give the first applicant's sex, 4 and 8 the second's,
        ' and 16 and 32 the smoker flags. Example: 25 (1+8+16) gives Male, Female, Yes, No. Sex is
        ' left unchanged when neither of its bits is set, while the smoker flags are always
        ' written.
        intSec = CInt(appsTmp.GetEntry(21))
        If (intSec And 1) > 0 Then
            appsTmpRef.Sex_1 = "Male"
        ElseIf (intSec And 2) > 0 Then
            appsTmpRef.Sex_1 = "Female"
        End If
        If (intSec And 4) > 0 Then
            appsTmpRef.Sex_2 = "Male"
        ElseIf (intSec And 8) > 0 Then
            appsTmpRef.Sex_2 = "Female"
        End If
        If (intSec And 16) > 0 Then
            appsTmpRef.Smoker_1 = "Yes"
        Else
            appsTmpRef.Smoker_1 = "No"
        End If
        If (intSec And 32) > 0 Then
            appsTmpRef.Smoker_2 = "Yes"
        Else
            appsTmpRef.Smoker_2 = "No"
        End If
        appsTmpRef.Occupation_1 = appsTmp.GetEntry(215)
        appsTmpRef.Employment_Status_1 = appsTmp.GetEntry(204)
        appsTmpRef.MaritalStatus_1 = appsTmp.GetEntry(342)
        appsTmpRef.National_InsuranceNo_1 = appsTmp.GetEntry(198)
        appsTmpRef.PreviousSurname_1 = appsTmp.GetEntry(340)
        appsTmpRef.Nationality_1 = appsTmp.GetEntry(343)
        appsTmpRef.Email_1 = appsTmp.GetEntry(345)
        If Not m_clientRec2 Is Nothing Then

            Dim rt As String = appsTmp.GetEntry(504)
            ' An empty or non-numeric value nulls the retirement age instead of storing 0.
            If rt.Length <> 0 And IsNumeric(rt) Then
                m_clientRec2.RetirementAge1 = Integer.Parse(rt)
            Else
                m_clientRec2.SetRetirementAge1Null()
            End If
            ' Unrecognised statuses are stored as "".
            m_clientRec2.ResidentialStatus_1 = ConvertFromMblResidentialStatus(appsTmp.GetEntry(491))
        End If
        appsTmpRef.Occupation_2 = appsTmp.GetEntry(217)
        appsTmpRef.Employment_Status_2 = appsTmp.GetEntry(205)
        appsTmpRef.MaritalStatus_2 = appsTmp.GetEntry(353)
        appsTmpRef.National_InsuranceNo_2 = appsTmp.GetEntry(201)
        appsTmpRef.PreviousSurname_2 = appsTmp.GetEntry(351)
        appsTmpRef.Nationality_2 = appsTmp.GetEntry(354)
        appsTmpRef.Email_2 = appsTmp.GetEntry(356)

        If Not m_clientRec2 Is Nothing Then

            Dim rt As String = appsTmp.GetEntry(594)
            If rt.Length <> 0 And IsNumeric(rt) Then
                m_clientRec2.RetirementAge2 = Integer.Parse(rt)
            Else
                m_clientRec2.SetRetirementAge2Null()
            End If
            m_clientRec2.ResidentialStatus_2 = ConvertFromMblResidentialStatus(appsTmp.GetEntry(581))
        End If

        appsTmpRef.EmployerName_1 = appsTmp.GetEntry(117)
        appsTmpRef.EmployerAddress_Line1_1 = appsTmp.GetEntry(118)
        appsTmpRef.EmployerAddress_Line2_1 = appsTmp.GetEntry(119)
        appsTmpRef.EmployerAddress_Line3_1 = appsTmp.GetEntry(120)
        appsTmpRef.EmployerAddress_Line4_1 = appsTmp.GetEntry(121)

        strNewAddPC = appsTmp.GetEntry(122)
        If strNewAddPC.Length > 10 Then strNewAddPC = strNewAddPC.Substring(0, 10)
        appsTmpRef.EmployerAddress_PostCode_1 = strNewAddPC
        If Not m_clientRec2 Is Nothing Then
            Dim t = appsTmp.GetEntry(346)
            If IsDate(t) Then
                m_clientRec2.EmployerStartDate_1 = CDate(t)
            Else
                m_clientRec2.SetEmployerStartDate_1Null()
            End If
        End If

        appsTmpRef.EmployerName_2 = appsTmp.GetEntry(153)
        appsTmpRef.EmployerAddress_Line1_2 = appsTmp.GetEntry(154)
        appsTmpRef.EmployerAddress_Line2_2 = appsTmp.GetEntry(155)
        appsTmpRef.EmployerAddress_Line3_2 = appsTmp.GetEntry(156)
        appsTmpRef.EmployerAddress_Line4_2 = appsTmp.GetEntry(157)


        strNewAddPC = appsTmp.GetEntry(158)
        If strNewAddPC.Length > 10 Then strNewAddPC = strNewAddPC.Substring(0, 10)
        appsTmpRef.EmployerAddress_PostCode_2 = strNewAddPC
        If Not m_clientRec2 Is Nothing Then
            Dim t = appsTmp.GetEntry(357)
            If IsDate(t) Then
                m_clientRec2.EmployerStartDate_2 = CDate(t)
            Else
                m_clientRec2.SetEmployerStartDate_2Null()
            End If

            m_clientRec2.PreviousEmployerName_1 = appsTmp.GetEntry(126)
            m_clientRec2.PreviousEmployerName_2 = appsTmp.GetEntry(162)

        End If
        appsTmpRef.CustRef = appsTmp.GetEntry(475)
        appsTmpRef.DoctorAddress_Line1_1 = appsTmp.GetEntry(266)
        appsTmpRef.DoctorAddress_Line2_1 = appsTmp.GetEntry(267)
        appsTmpRef.DoctorAddress_Line3_1 = appsTmp.GetEntry(268)
        appsTmpRef.DoctorAddress_Line4_1 = appsTmp.GetEntry(269)

        strNewAddPC = appsTmp.GetEntry(270)
        If strNewAddPC.Length > 10 Then strNewAddPC = strNewAddPC.Substring(0, 10)
        appsTmpRef.DoctorAddress_PostCode_1 = strNewAddPC
        ' The second applicant's doctor address is filled from the same entries as the first
        ' applicant's.
        appsTmpRef.DoctorAddress_Line1_2 = appsTmp.GetEntry(266)
        appsTmpRef.DoctorAddress_Line2_2 = appsTmp.GetEntry(267)
        appsTmpRef.DoctorAddress_Line3_2 = appsTmp.GetEntry(268)
        appsTmpRef.DoctorAddress_Line4_2 = appsTmp.GetEntry(269)

        strNewAddPC = appsTmp.GetEntry(270)
        If strNewAddPC.Length > 10 Then strNewAddPC = strNewAddPC.Substring(0, 10)
        appsTmpRef.DoctorAddress_PostCode_2 = strNewAddPC

        If Not m_clientRec2 Is Nothing Then
            ' Each amount below follows one rule: the entry is converted to Integer, a positive
            ' value is stored, and zero or a negative value nulls the column.
            Dim t As Integer = appsTmp.GetEntry(495)
            If t > 0 Then
                m_clientRec2.RentAmount_1 = t
            Else
                m_clientRec2.SetRentAmount_1Null()
            End If
            t = appsTmp.GetEntry(585)
            If t > 0 Then
                m_clientRec2.RentAmount_2 = t
            Else
                m_clientRec2.SetRentAmount_2Null()
            End If
            t = appsTmp.GetEntry(511)
            If t > 0 Then
                m_clientRec2.TotalNetIncomePerMonth = t
            Else
                m_clientRec2.SetTotalNetIncomePerMonthNull()
            End If

            t = appsTmp.GetEntry(601)
            If t > 0 Then
                m_clientRec2.TotalNetIncomePerMonth_2 = t
            Else
                m_clientRec2.SetTotalNetIncomePerMonth_2Null()
            End If

            t = appsTmp.GetEntry(500)
            If t > 0 Then
                m_clientRec2.seYearLastNet = t
            Else
                m_clientRec2.SetseYearLastNetNull()
            End If
            t = appsTmp.GetEntry(501)
            If t > 0 Then
                m_clientRec2.seYear2Net = t
            Else
                m_clientRec2.SetseYear2NetNull()
            End If

            t = appsTmp.GetEntry(502)
            If t > 0 Then
                m_clientRec2.seYear3Net = t
            Else
                m_clientRec2.SetseYear3NetNull()
            End If

            t = appsTmp.GetEntry(590)
            If t > 0 Then
                m_clientRec2.seYearLastNet_2 = t
            Else
                m_clientRec2.SetseYearLastNet_2Null()
            End If
            t = appsTmp.GetEntry(591)
            If t > 0 Then
                m_clientRec2.seYear2Net_2 = t
            Else
                m_clientRec2.SetseYear2Net_2Null()
            End If

            t = appsTmp.GetEntry(592)
            If t > 0 Then
                m_clientRec2.seYear3Net_2 = t
            Else
                m_clientRec2.SetseYear3Net_2Null()
            End If

            t = appsTmp.GetEntry(517)
            If t > 0 Then
                m_clientRec2.Budget_Credit_Card = t
            Else
                m_clientRec2.SetBudget_Credit_CardNull()
            End If
            t = appsTmp.GetEntry(522)
            If t > 0 Then
                m_clientRec2.Budget_HP = t
            Else
                m_clientRec2.SetBudget_HPNull()
            End If

            t = appsTmp.GetEntry(530)
            If t > 0 Then
                m_clientRec2.Budget_Council_Tax = t
            Else
                m_clientRec2.SetBudget_Council_TaxNull()
            End If

            t = appsTmp.GetEntry(533)
            If t > 0 Then
                m_clientRec2.Budget_Utility_Bills = t
            Else
                m_clientRec2.SetBudget_Utility_BillsNull()
            End If


            t = appsTmp.GetEntry(542)
            If t > 0 Then
                m_clientRec2.Budget_Travel_Motor = t
            Else
                m_clientRec2.SetBudget_Travel_MotorNull()
            End If

            t = appsTmp.GetEntry(546)
            If t > 0 Then
                m_clientRec2.Budget_Telephone_Mobile = t
            Else
                m_clientRec2.SetBudget_Telephone_MobileNull()
            End If
            t = appsTmp.GetEntry(551)
            If t > 0 Then
                m_clientRec2.Budget_Educational_Fees = t
            Else
                m_clientRec2.SetBudget_Educational_FeesNull()
            End If

            t = appsTmp.GetEntry(552)
            If t > 0 Then
                m_clientRec2.Budget_Maintenance = t
            Else
                m_clientRec2.SetBudget_MaintenanceNull()
            End If

            t = appsTmp.GetEntry(556)
            If t > 0 Then
                m_clientRec2.Budget_Other = t
            Else
                m_clientRec2.SetBudget_OtherNull()
            End If

            t = appsTmp.GetEntry(557)
            If t > 0 Then
                m_clientRec2.Budget_TotalOutgoings = t
            Else
                m_clientRec2.SetBudget_TotalOutgoingsNull()
            End If


            ' Unlike its neighbours, the savings value goes through SetDataValue as read, with no
            ' positive check and no null handling.
            client.SetDataValue("Budget_Saving", appsTmp.GetEntry(555))

            t = appsTmp.GetEntry(558)
            If t > 0 Then
                m_clientRec2.Budget_NewMortgage = t
            Else
                m_clientRec2.SetBudget_NewMortgageNull()
            End If

        End If

        'mortgage details

        Dim clntPRod As ClientDataSet.ClientProductsRow
        clntPRod = client.DB.ClientProducts.FindByClientRefID(client.ClientRef, prodRef)
        ' The MortgageDetails row that CreateMort made for prodRef, keyed by client and product
        ' reference.
        mtgNew = client.DB.MortgageDetails.FindByClientRefID(client.ClientRef, prodRef)
        intTerm = appsTmp.GetEntry(31)
        ' Term, loan, deposit, valuation, build year and bedrooms use the same rule: positive
        ' values are stored, anything else nulls the column.
        If intTerm > 0 Then
            mtgNew.Term = intTerm
        Else
            mtgNew.SetTermNull()
        End If

        intLoan = appsTmp.GetEntry(32)
        If intLoan > 0 Then
            mtgNew.Loan_Amount = intLoan
        Else
            mtgNew.SetLoan_AmountNull()
        End If
        intDeposit = appsTmp.GetEntry(33)
        If intDeposit > 0 Then
            mtgNew.Deposit = intDeposit
        Else
            mtgNew.SetDepositNull()
        End If

        intValuation = appsTmp.GetEntry(34)
        If intValuation > 0 Then
            mtgNew.Valuation = intValuation
        Else
            mtgNew.SetValuationNull()
        End If
        mtgNew.Address_Line1 = appsTmp.GetEntry(49)
        mtgNew.Address_Line2 = appsTmp.GetEntry(50)
        mtgNew.Address_Line3 = appsTmp.GetEntry(51)
        mtgNew.Address_Line4 = appsTmp.GetEntry(52)
        strAddPC = appsTmp.GetEntry(53)
        If strAddPC.Length > 10 Then strAddPC = strAddPC.Substring(0, 10)
        mtgNew.Address_PostCode = strAddPC
        intYearHouse = appsTmp.GetEntry(54)
        If intYearHouse > 0 Then
            mtgNew.YearHouseBuilt = intYearHouse
        Else
            mtgNew.SetYearHouseBuiltNull()

        End If
        IntBedrooms = appsTmp.GetEntry(258)
        If IntBedrooms > 0 Then
            mtgNew.NumberOfBedrooms = IntBedrooms
        Else
            mtgNew.SetNumberOfBedroomsNull()
        End If

        If client.DB.ffMortgage.Rows.Count > 0 Then
            intTmpValue = appsTmp.GetEntry(482)
        End If

        ' One Contacts object, built with the client's DB settings and current user, serves all
        ' three contact blocks, and each block saves through it.
        clntMbl = New crmDBA.Contacts(client.DBsetting, client.CurrentUserRef)
        Dim iSol As crmDBA.ContactData.ContactsRow
        strIntroCompName = appsTmp.GetEntry(108)
        strIntroPostCode = appsTmp.GetEntry(113)
        'Solicitor Table
        If (Not strIntroCompName.Length = 0 And Not strIntroPostCode.Length = 0) Then
            If (strIntroPostCode.Length > 10) Then strIntroPostCode = strIntroPostCode.Substring(0, 10)
            Ids1 = clntMbl.GetContactByContactTypeCompanyNamePostcode("Solicitor", strIntroCompName, strIntroPostCode)
            If (Ids1.Rows.Count <> 0) Then
                iSol = Ids1(0)
            Else
                iSol = clntMbl.CreateContact("Solicitor")
                ' A contact that cannot be created ends the copy with False, and the Finally block
                ' still closes the staged file.
                If iSol Is Nothing Then Exit Function
                iSol.Company_Name = strIntroCompName
                iSol.Post_Code = strIntroPostCode
            End If

            iSol.Address_Line1 = appsTmp.GetEntry(109)
            iSol.Address_Line2 = appsTmp.GetEntry(110)
            iSol.Address_Line3 = appsTmp.GetEntry(111)
            iSol.Address_Line4 = appsTmp.GetEntry(112)
            iSol.Post_Code = strIntroPostCode
            iSol.Tel_No = appsTmp.GetEntry(114)
            iSol.Fax = appsTmp.GetEntry(115)
            iSol.Contact_Name = appsTmp.GetEntry(116)
            iSol.Email = appsTmp.GetEntry(372)

            If Not clntMbl.Save Then
                Dim resl As MsgBoxResult = DataAccess.MsgBox(clntMbl.UserErrorMessage, MsgBoxStyle.OkCancel, "The Key")
                ' Cancel ends the import of this client with False, and
                ' OK carries on.
                If resl = MsgBoxResult.Cancel Then
                    Exit Function
                End If
            End If

        End If
        ' Reads the same two entries as the block above and applies the same find-or-create, fill
        ' and save steps.
        strSolictFirmName = appsTmp.GetEntry(108)
        strSolictPostcode = appsTmp.GetEntry(113)
        If Not strSolictFirmName.Length = 0 And Not strSolictPostcode.Length = 0 Then
            If (strSolictPostcode.Length > 10) Then strSolictPostcode = strSolictPostcode.Substring(0, 10)
            Ids2 = clntMbl.GetContactByContactTypeCompanyNamePostcode("Solicitor", strSolictFirmName, strSolictPostcode)
            If (Ids2.Rows.Count <> 0) Then
                iSol = Ids2(0)
            Else
                iSol = clntMbl.CreateContact("Solicitor")
                If iSol Is Nothing Then Exit Function
                iSol.Company_Name = strSolictFirmName
                iSol.Post_Code = strSolictPostcode
            End If
            iSol.Address_Line1 = appsTmp.GetEntry(109)
            iSol.Address_Line2 = appsTmp.GetEntry(110)
            iSol.Address_Line3 = appsTmp.GetEntry(111)
            iSol.Address_Line4 = appsTmp.GetEntry(112)
            iSol.Tel_No = appsTmp.GetEntry(114)
            iSol.Fax = appsTmp.GetEntry(115)
            iSol.Contact_Name = appsTmp.GetEntry(116)
            iSol.Email = appsTmp.GetEntry(372)
            If Not clntMbl.Save Then
                Dim resl As MsgBoxResult = DataAccess.MsgBox(clntMbl.UserErrorMessage, MsgBoxStyle.OkCancel, "The Key")
                If resl = MsgBoxResult.Cancel Then
                    Exit Function
                End If
            End If
        End If
        ' Same find-or-create pattern for the estate agent, keyed on contact type "Estate Agent"
        ' and its own name and postcode entries.
        strAgentName = appsTmp.GetEntry(135)
        strAgentPostCode = appsTmp.GetEntry(140)
        If Not strAgentName.Length = 0 And Not strAgentPostCode.Length = 0 Then
            If (strAgentPostCode.Length > 10) Then strAgentPostCode = strAgentPostCode.Substring(0, 10)
            Ids3 = clntMbl.GetContactByContactTypeCompanyNamePostcode("Estate Agent", strAgentName, strAgentPostCode)
            If (Ids3.Rows.Count <> 0) Then
                iSol = Ids3(0)
            Else
                iSol = clntMbl.CreateContact("Estate Agent")
                If iSol Is Nothing Then Exit Function
                iSol.Company_Name = strAgentName
                iSol.Post_Code = strAgentPostCode
            End If
            iSol.Address_Line1 = appsTmp.GetEntry(136)
            iSol.Address_Line2 = appsTmp.GetEntry(137)
            iSol.Address_Line3 = appsTmp.GetEntry(138)
            iSol.Address_Line4 = appsTmp.GetEntry(139)
            iSol.Tel_No = appsTmp.GetEntry(141)
            iSol.Fax = appsTmp.GetEntry(142)
            iSol.Contact_Name = appsTmp.GetEntry(143)
            iSol.Email = appsTmp.GetEntry(374)
            If Not clntMbl.Save Then
                Dim resl As MsgBoxResult = DataAccess.MsgBox(clntMbl.UserErrorMessage, MsgBoxStyle.OkCancel, "The Key")
                If resl = MsgBoxResult.Cancel Then
                    Exit Function
                End If
            End If
        End If
        ' A positive amount is written as Payment on the first current mortgage from
        ' GetCurrentMort. With no current mortgage it is dropped.
        Dim dblPrevOwed As Double = appsTmp.GetEntry(494)
        If dblPrevOwed > 0 Then
            Dim clntTmpCurrMortLoop As ClientDataSet.ClientProductsRow() = client.GetCurrentMort
            If clntTmpCurrMortLoop.Length <> 0 Then
                clntTmpCurrMortLoop(0).Payment = dblPrevOwed
            End If
        End If


        appsTmpRef = Nothing
        Return True
        Finally
            ' Runs on return, on Exit Function and on exceptions, so the staged file is closed
            ' once OpenFile has succeeded.
            appsTmp.CloseFile()
        End Try

    End Function
    ''' <summary>
    ''' Unzips one archive into the temp folder, imports the fact-find, filter and RFR PDFs as they
    ''' are found, then, if both the KFI PDF and merge.xml are present, imports the quote documents
    ''' and fills _MortgageSelected. Paths are rebuilt from getTempFolder() plus the file name, so
    ''' they rely on that call returning the unzip folder each time, ending in a separator.
    ''' </summary>
    Private Sub ProccessARCfile(ByVal zipfile As String, ByVal DocumentDescription As String, ByVal productID As String)
        Dim tempDir As String
        ' An empty Dir result means the zip is missing, and nothing is extracted or imported.
        If Dir(zipfile) = "" Then
            DataAccess.MsgBox("Archive file not found " & zipfile, MsgBoxStyle.Information, "The Key")
            Return
        End If
        tempDir = DataAccess.getTempFolder()

        Dim Zip As New ZipFunctions
        Zip.ZipFile = zipfile
        Zip.UnZip(tempDir)

        Dim strKFIfile As String
        Dim strProdXmlFile As String
        Dim schemeListFile As String
        Dim rfrFilename As String
        Dim paySchedFile As String

        strKFIfile = ""
        strProdXmlFile = ""
        schemeListFile = ""
        rfrFilename = ""
        paySchedFile = ""
        Dim fileName As String
        For Each fileName In Directory.GetFiles(tempDir)
            fileName = New FileInfo(fileName).Name
            ' Names are matched exactly and with case. Only these five names are remembered for
            ' the product step below.
            Select Case fileName
                Case "mcri_ils.pdf"
                    strKFIfile = DataAccess.getTempFolder() & "mcri_ils.pdf"
                Case "merge.xml"
                    strProdXmlFile = DataAccess.getTempFolder() & "merge.xml"
                Case "schemes.xml"
                    schemeListFile = DataAccess.getTempFolder() & "schemes.xml"
                Case "mcri_rfr.pdf"
                    rfrFilename = DataAccess.getTempFolder() & "mcri_rfr.pdf"
                Case "mcri_sch.pdf"
                    paySchedFile = DataAccess.getTempFolder() & "mcri_sch.pdf"
            End Select
            ' In an archive described as "Factfind", every file whose name contains ".pdf" is
            ' imported as a fact find, alongside the other rules.
            If DocumentDescription = "Factfind" And fileName.ToLower.IndexOf(".pdf") <> -1 Then
                m_CDB.ImportDoc(DataAccess.getTempFolder() & fileName, "MBL Fact Find", productID, , True)
            End If
            If fileName.IndexOf("filters.pdf") <> -1 Then
                'filter file
                m_CDB.ImportDoc(DataAccess.getTempFolder() & fileName, "Sourcing Filters", productID, , True)
            End If
            ' Matching is by substring, so mcri_rfr.pdf is imported here as RFR and may be
            ' imported again as RWL below.
            If fileName.IndexOf("rfr.pdf") <> -1 Then
                m_CDB.ImportDoc(DataAccess.getTempFolder() & fileName, "RFR", productID, , True)

            End If
        Next
        Zip = Nothing

        'Right Import the Product
        If strKFIfile <> "" And strProdXmlFile <> "" Then
            Dim mi As New MERGETMP
            ' Fills mi from merge.xml. The lender, notes, fees and rates below all come from it.
            DataAccess.LoadClass(strProdXmlFile, mi)
            m_CDB.ImportDoc(strKFIfile, "KFI " & mi.Lender & ", " & mi.Description, productID, , True)
            ' Completion dates are stamped only while still null, so a later archive does not move
            ' the first date. m_clientRec2 must already hold the client's Client2 row.
            If m_clientRec2.IsKFICompletedNull Then m_CDB.KFICompleted = Now()
            If m_clientRec2.IsSourceSelectNull Then m_CDB.SourceSelect = Now()


            If rfrFilename <> "" And ImportRWL Then
                m_CDB.ImportDoc(rfrFilename, "RWL", productID, , False)
                If m_clientRec2.IsRWLcompletedNull Then m_CDB.RWLCompleted = Now()
            End If

            If paySchedFile <> "" Then
                m_CDB.ImportDoc(paySchedFile, "Payment Schedule", productID, , True)
            End If
            'import product
            With _MortgageSelected

                ' Description runs straight into Notes1 with no separator, then each note line
                ' ends with a line break. Each fee is appended only when Val gives more than zero,
                ' for example Arrangementfee "999" adds "Arrangement Fee £999".
                Dim strDesc As String = mi.Description & mi.Notes1 & vbCrLf & mi.Notes2 & vbCrLf & mi.Notes3 & vbCrLf & mi.Notes4 & vbCrLf & mi.Notes5 & vbCrLf
                If Val(mi.Arrangementfee) > 0 Then strDesc &= "Arrangement Fee £" & mi.Arrangementfee & vbCrLf
                If Val(mi.Bookingfee) > 0 Then strDesc &= "Booking Fee £" & mi.Bookingfee & vbCrLf
                If Val(mi.Surveyfee) > 0 Then strDesc &= "Valuation Fee £" & mi.Surveyfee & vbCrLf
                If Val(mi.HLC) > 0 Then strDesc &= "HLC £" & mi.HLC & vbCrLf

                .Lender = mi.Lender
                .ERC = "Maximum charge £" & mi.ERCMax
                .Description = strDesc
                .InitialCost = Val(mi.InitialPayment)
                .Rate = Val(mi.InitialRate)
                .Description = strDesc

                ' Case-sensitive substring checks. "dis" is tested after "fix", so a loan type
                ' holding both ends up Discount, and "fle" sets Flexible independently, for
                ' example "fixed flexible" gives Fixed and Flexible.
                If mi.Loantype.IndexOf("fix") <> -1 Then .RateType = "Fixed"
                If mi.Loantype.IndexOf("dis") <> -1 Then .RateType = "Discount"
                If mi.Loantype.IndexOf("fle") <> -1 Then .Flexible = True

                ' Val reads the leading number and CLng rounds it, so "150000.6" becomes 150001.
                .Loan_Amount = CLng(Val(mi.Advance))
                .Cashback = Val(mi.Cashback)
                .BrokerFee = Val(mi.Brokerfee)
                ' GetProcFee creates its own COM object and reads the fee from the staged record,
                ' not from merge.xml.
                .ProcFee = GetProcFee()
                .ProviderID = Val(mi.LenderNo)
                .SourcingSystem = eSourcingSystemID.MBL
            End With


            If schemeListFile <> "" Then
                Try
                    Dim mergeTo As String = FileLocations.ConfigFilePath & "merge.xml"
                    ' CopyFile overwrites any merge.xml already in the config folder. The copy is
                    ' deleted again after the transform.
                    My.Computer.FileSystem.CopyFile(strProdXmlFile, mergeTo, True)

                    ' A False result from the transform skips the schemes import without a
                    ' message, while exceptions from the copy or the transform go to the Catch.
                    If DataAccess.TransformXML(FileLocations.ConfigFilePath & "schemes.xsl", schemeListFile, DataAccess.getTempFolder() & "schemes.htm") Then
                        If Not m_CDB.ImportDoc(DataAccess.getTempFolder() & "schemes.htm", "MBL Source Results", productID, , True) Then
                            DataAccess.MsgBox("Schemes list not imported, please check error log for more details", MsgBoxStyle.Information, "The Key")
                        End If
                    End If

                    If My.Computer.FileSystem.FileExists(mergeTo) Then My.Computer.FileSystem.DeleteFile(mergeTo)
                Catch ex As Exception
                    DataAccess.MsgBox("Error converting schemes list to HTML" & vbCrLf & ex.Message, MsgBoxStyle.Information, "The Key")
                End Try

            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns Val of entry 419 from a new COM object, so a non-numeric value gives 0. If the
    ''' object cannot be created, it shows a message and Exit Function returns 0.
    ''' </summary>
    Private Function GetProcFee() As Double

        Dim appTmp As Object
        Try
            appTmp = CreateObject("mblAppsTmp.mblApps")
        Catch ex As Exception
            DataAccess.MsgBox("MBL not installed, unable to start link", MsgBoxStyle.Information, "The Key")
            Exit Function
        End Try

        Dim dblProcFee As Double = Val(appTmp.GetEntry(419))
        appTmp = Nothing
        Return dblProcFee
    End Function

    ''' <summary>
    ''' Searches the archive through the COM API with a serialised REQUEST, gets back a DOCUMENT
    ''' list as XML, and for each entry retrieves its zip to the temp path, processes it and deletes
    ''' it. It returns True when the search succeeds, and False when the DLL is missing or the
    ''' search fails.
    ''' </summary>
    Function ImportDocuments(ByVal mblClientID As Integer, ByVal productID As String, Optional ByVal FromDate As Date = Nothing) As Boolean
        Dim arch As Object
        Try
            arch = CreateObject("MBarcAPI.clsMBarcAPI")
        Catch ex As Exception
            DataAccess.MsgBox("GalnoRix Achiver DLL not found", MsgBoxStyle.Information, "The Key")
            Return False
        End Try
        Dim search As New REQUEST
        search.[object] = "ARCHIVER"
        search.action = "search"

        Dim s As New CRITERIASType
        search.CRITERIAS = s
        s.sortorder = SORTORDERType.documentdate
        ' One criterion only: the client ID, or the first applicant's name limited by date.
        ReDim s.CRITERIA(0)
        Dim entry As New CRITERIASTypeCRITERIA
        ' A positive ID searches by client ID. Otherwise the search uses m_CDB's first Client row
        ' as "FirstName Surname", from FromDate up to DateTime.MaxValue, so m_CDB must already be
        ' set.
        If mblClientID > 0 Then
            entry.param = PARAMNAMEType.clientid
            entry.value = mblClientID.ToString
        Else
            entry.param = PARAMNAMEType.firstapplicant
            entry.value = m_CDB.DB.Client(0).FirstName_1 & " " & m_CDB.DB.Client(0).Surname_1
            Dim d As New DATESType
            d.FROMDOCUMENTDATE = FromDate.ToString("yyy-MM-dd HH:mm")
            d.TODOCUMENTDATE = DateTime.MaxValue
            search.DATES = d
        End If

        s.CRITERIA(0) = entry
        Dim param As String = DataAccess.SaveClass(search)

        Dim list As String = ""
        If arch.MBFindDocument(param, list) Then
            Dim xmlDoc As New XmlDocument()
            xmlDoc.LoadXml(list)

            'loop through each
            Dim tagDocs As XmlNodeList = xmlDoc.GetElementsByTagName("DOCUMENT")
            For Each x As XmlNode In tagDocs
                Dim archiverKey As String = x.Attributes.GetNamedItem("ArchiverKey").Value
                Dim zipName As String = archiverKey & ".zip"
                Dim fType As String = x.Attributes.GetNamedItem("DocumentType").Value

                ' The embedded template is loaded fresh for each document, so the key and path set
                ' for one retrieval never carry into the next.
                Dim xml As String = WinAppMiscFunctions.GetEmbeddedString("crmLinks.ArchRetrieve.xml")
                Dim retrieve As New XmlDocument()
                retrieve.LoadXml(xml)
                Dim p As String = Path.GetTempPath
                retrieve.GetElementsByTagName("ARCHIVERKEY").Item(0).InnerText = archiverKey
                retrieve.GetElementsByTagName("EXTRACTPATH").Item(0).InnerText = p

                If arch.MBRetrieveDocument(retrieve.OuterXml) Then
                    ' Processing happens only when the zip appears at temp path plus key plus
                    ' ".zip". Otherwise the document is skipped silently.
                    If Dir(p & zipName) <> "" Then
                        ' The archive's DocumentType becomes ProccessARCfile's description, which
                        ' is how "Factfind" archives trigger the fact-find import.
                        ProccessARCfile(p & zipName, fType, productID)
                        Kill(p & zipName)
                    End If
                End If
            Next
            Return True

        End If
    End Function

    ''' <summary>
    ''' Reads MTELINK and then MTELINK2 into one MTEforms object. IndexOf checks stop the same name
    ''' and ID pair being added twice across the two files.
    ''' </summary>
    Shared Function GetMTEforms(ByVal MBFolder_Res As String, ByVal BrokerLenderID As Integer) As MTEforms
        Dim forms As New MTEforms
        forms = ProccesMTELINKfle("MTELINK", forms, MBFolder_Res, BrokerLenderID)
        forms = ProccesMTELINKfle("MTELINK2", forms, MBFolder_Res, BrokerLenderID)
        Return forms
    End Function

    ''' <summary>
    ''' Needs the .MST file to exist, but reads the .ALT file instead when one is present. Each line
    ''' holds the broker or lender ID in characters 1-3, the form ID in 10-13 and the name in 20-69.
    ''' For example, a line starting "007" with "0042" at 10 and "Std" at 20 gives FormID 42 and
    ''' Name "Std", and is kept when BrokerLenderID is 7 or 0.
    ''' </summary>
    Private Shared Function ProccesMTELINKfle(ByVal filename As String, ByVal forms As MTEforms, ByVal MBFolder_Res As String, ByVal BrokerLenderID As Integer) As MTEforms
        If Not IO.File.Exists(MBFolder_Res & "\" & filename & ".MST") Then Return forms

        Dim fn, IntS As Short
        ' FreeFile gives an unused VB file number. The file is closed on the COM failure path and
        ' after the read loop.
        fn = CShort(FreeFile())
        IntS = 0

        If IO.File.Exists(MBFolder_Res & "\" & filename & ".ALT") Then
            FileOpen(fn, MBFolder_Res & "\" & filename & ".ALT", OpenMode.Input, OpenAccess.Default, OpenShare.Shared)

        Else
            FileOpen(fn, MBFolder_Res & "\" & filename & ".MST", OpenMode.Input, OpenAccess.Default, OpenShare.Shared)
        End If
        Dim f As Object
        Try
            f = CreateObject("mblMTEForms.MTEForms")
        Catch ex As Exception
            ErrorFunctions.ShowError(ex, "Error loading mblMTEForms.MTEForms")
            FileClose(fn)
            Return forms
        End Try

        Dim strTmpLine As String
        Dim frm As MTEform
        While Not EOF(fn)

            strTmpLine = LineInput(fn)
            frm = New MTEform
            ' Val of a non-numeric slice gives 0, and trailing spaces are trimmed from the
            ' fixed-width name.
            frm.FormID = Val(Mid(strTmpLine, 10, 4))
            frm.Name = Mid(strTmpLine, 20, 50).TrimEnd(" "c)
            ' A BrokerLenderID of 0 keeps every line; otherwise the first three characters must
            ' equal the ID padded to three digits.
            If Left(strTmpLine, 3) = BrokerLenderID.ToString("000") Or BrokerLenderID = 0 Then
                'Add to forms list
                For IntS = 1 To f.Count
                    If f(IntS).ID = frm.FormID Then

                        If f(IntS).formtype = "AIP" Then
                            If forms.AIP.IndexOf(frm) = -1 Then forms.AIP.Add(frm)
                        ElseIf f(IntS).formtype = "FAF" Then
                            If forms.FAF.IndexOf(frm) = -1 Then forms.FAF.Add(frm)
                        ElseIf f(IntS).formtype = "KFI" Then
                            If forms.KFI.IndexOf(frm) = -1 Then forms.KFI.Add(frm)
                        End If
                    End If
                Next

            End If
        End While

        FileClose(fn)
        f = Nothing
        Return forms
    End Function

#End Region
End Class
End Namespace
