' Keeps a client's in-memory ClientDataSet (DB) in step with the database and with files. It
' caches contacts, writes trimmed fact-find snapshots as stored documents, and exports or imports
' a client as a zip of document files plus Client.xml. It also allocates sequential reference
' numbers from setupvalues, builds a brand-new client record, and adds or queries task, MTE, fund
' and commission rows. Nearly every method reads or replaces the shared DB, m_ClientRef, m_UserRef
' and m_DBsetting, so replacing DB (CreateClient, Import, GetData) changes what every other method
' sees. CreateClient saves the current client before clearing DB, and Import reads Client.xml
' before swapping DB and writing it back.
Imports MagicKey.Resources.Client
Imports crmDBA.DataAccess
Imports System.Text
Imports crmDBA.Core
Imports System.Transactions
Imports crmDBA.ClientDataSet
Imports System.Text.RegularExpressions
Imports MagicKey.Business.Utilities.Tasks
Imports MagicKey.Business.Utilities.Appointments
Imports mblZipX

Partial Public Class Client

    ''' <summary>
    ''' Looks in DB.Contacts first and only queries the database on a miss, importing the first
    ''' matching row into DB.Contacts so later calls are served from memory. An empty reference
    ''' returns Nothing without any query, and a reference with no database row also returns
    ''' Nothing.
    ''' </summary>
    Public Function GetContactRow(ByVal contactRef As String) As ClientDataSet.ContactsRow
        If contactRef = "" Then
            Return Nothing
        End If
        Dim returnRow As ClientDataSet.ContactsRow = DB.Contacts.FindByContactRef(contactRef)
        If returnRow Is Nothing Then
            'load from db
            Dim tempDs As New DataSet
            tempDs = DataAccess.getDataset("select * from [contacts] where [contactRef] = " & dbS(contactRef), m_DBsetting, "")
            If tempDs.Tables(0).Rows.Count > 0 Then
                ' ImportRow copies an untyped row into the typed table, so the row is found again
                ' by key to return the typed ContactsRow instead of the row from tempDs.
                DB.Contacts.ImportRow(tempDs.Tables(0).Rows(0))
                tempDs = Nothing
                returnRow = DB.Contacts.FindByContactRef(contactRef)
                Return returnRow
            Else
                'no data returned
                Return Nothing
            End If
        Else
            Return returnRow
        End If
    End Function

    ''' <summary>
    ''' Same lookup as GetContactRow, but it fills a caller-supplied dataset instead of DB. It does
    ''' nothing when the reference is empty, when the contact is already in tempCD, or when the
    ''' database has no matching row.
    ''' </summary>
    Public Sub addContactP(ByRef tempCD As ClientDataSet, ByVal contactRef As String)
        If contactRef = "" Then
            Exit Sub
        End If
        Dim dr As ClientDataSet.ContactsRow
        dr = tempCD.Contacts.FindByContactRef(contactRef)
        If dr Is Nothing Then
            'contact not found so add it from the main database
            Dim tempDs As New DataSet
            tempDs = DataAccess.getDataset("select * from [contacts] where [contactRef] = " & dbS(contactRef), m_DBsetting, "")
            If tempDs.Tables(0).Rows.Count > 0 Then
                tempCD.Contacts.ImportRow(tempDs.Tables(0).Rows(0))
            End If
            tempDs = Nothing
        End If
    End Sub


#Region "Fact Find Snap Shot"


    ''' <summary>
    ''' Merge copies DB into a fresh ClientDataSet, so the Clear calls below empty only the copy and
    ''' leave the live client data untouched. What survives is the fact-find related data, which
    ''' SaveFactFindSnaphot writes to disk.
    ''' </summary>
    Public Function GetFactFindSnaphot() As DataSet
        'Create new instance
        Dim tempCD As New ClientDataSet
        ' copy all data into new instance
        tempCD.Merge(DB)
        'remove un-wanted data from new instance
        tempCD.Commissions.Clear()
        tempCD.Documents.Clear()
        tempCD.ClientTasks.Clear()
        tempCD.ClientAdmin.Clear()
        tempCD.History.Clear()
        tempCD.Complaint.Clear()
        tempCD.Contacts.Clear()
        tempCD.Custom_Fields.Clear()
        tempCD.ClientCustom.Clear()
        tempCD.InsuranceDetails.Clear()
        tempCD.ClientProductAcc.Clear()

        'Checking for sales info and setting to the first, if necessary
        If tempCD.SalesInfo.Rows.Count = 0 AndAlso tempCD.ffMortgage.Rows.Count > 0 AndAlso
            Not tempCD.ffMortgage.Rows(0)("SalesInfoUID") Is DBNull.Value Then
            ' Side effect on this instance: when the snapshot holds no SalesInfo rows but its
            ' first ffMortgage row carries a SalesInfoUID, that value becomes CurrentSalesInfoUID.
            CurrentSalesInfoUID = CType(tempCD.ffMortgage.Rows(0)("SalesInfoUID"), String)
        End If

        Return tempCD
    End Function

    ''' <summary>
    ''' Same trimming as the parameterless overload, but the source is another Client's DB. Any
    ''' CurrentSalesInfoUID change still lands on this instance, not on SnapshotClientData.
    ''' </summary>
    Public Function GetFactFindSnaphot(ByVal SnapshotClientData As Client) As DataSet
        'Create new instance
        Dim tempCD As New ClientDataSet
        ' copy all data into new instance
        tempCD.Merge(SnapshotClientData.DB)
        'remove un-wanted data from new instance
        tempCD.Commissions.Clear()
        tempCD.Documents.Clear()
        tempCD.ClientTasks.Clear()
        tempCD.ClientAdmin.Clear()
        tempCD.History.Clear()
        tempCD.Complaint.Clear()
        tempCD.Contacts.Clear()
        tempCD.Custom_Fields.Clear()
        tempCD.ClientCustom.Clear()
        tempCD.InsuranceDetails.Clear()
        tempCD.ClientProductAcc.Clear()

        'Checking for sales info and setting to the first, if necessary
        If tempCD.SalesInfo.Rows.Count = 0 AndAlso tempCD.ffMortgage.Rows.Count > 0 AndAlso
            Not tempCD.ffMortgage.Rows(0)("SalesInfoUID") Is DBNull.Value Then
            CurrentSalesInfoUID = CType(tempCD.ffMortgage.Rows(0)("SalesInfoUID"), String)
        End If

        Return tempCD
    End Function

    ''' <summary>
    ''' Writes the snapshot to the fixed temp file Client.ffs, which overwrites any earlier file of
    ''' that name. ImportDoc then stores it as a document titled "Fact Find Snapshot " plus the
    ''' description, and the temp file is deleted. Exceptions go to ShowError and are not rethrown,
    ''' so callers get no failure signal.
    ''' </summary>
    Public Sub SaveFactFindSnaphot(ByVal savePointDescription As String)
        Try
            Dim tempCD As ClientDataSet = GetFactFindSnaphot()

            Dim path As String = GetTempPath() & "Client.ffs"
            tempCD.WriteXml(path)
            tempCD = Nothing

            ImportDoc(path, "Fact Find Snapshot " & savePointDescription, "", "", False, Nothing)
            ' Kill runs only after ImportDoc returns; if ImportDoc throws, control jumps to the
            ' Catch and the temp file is not deleted here.
            Kill(path)
        Catch ex As Exception
            ShowError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the fact find snaphot.
    ''' </summary>
    ''' <param name="savePointDescription">The save point description.</param>
    ''' <param name="SnapshotClientData">The snapshot client data source.</param> 
    Public Sub SaveFactFindSnaphot(ByVal savePointDescription As String, ByVal SnapshotClientData As Client)
        Try
            Dim tempCD As ClientDataSet = GetFactFindSnaphot(SnapshotClientData)

            Dim path As String = GetTempPath() & "Client.ffs"
            tempCD.WriteXml(path)
            tempCD = Nothing

            ImportDoc(path, "Fact Find Snapshot " & savePointDescription, "", "", False, Nothing)
            Kill(path)
        Catch ex As Exception
            ShowError(ex, "")
        End Try
    End Sub


#End Region

#Region "Export"

    ''' <summary>
    ''' Builds the zip named by filename. In documents-only mode each document is saved under a
    ''' readable title, and the run stops with False at the first document whose temp file is
    ''' missing; documents that fail LoadDoc are skipped silently. In full mode files keep their
    ''' DocRef names, a missing file is reported and aborts, and LoadDoc failures are reported but
    ''' the loop continues; Client.xml is then added. In every mode except an early return, the
    ''' result is True.
    ''' </summary>
    Public Function Export(ByVal filename As String, _
                           Optional ByVal documentsOnly As Boolean = False, _
                           Optional ByVal ShowErrors As Boolean = True) As Boolean
        Dim fileList As New List(Of String)
        If documentsOnly Then
            For Each doc As ClientDataSet.DocumentsRow In DB.Documents
                If LoadDoc(doc, False) Then
                    Dim path As String = GetTempPath() & doc.DocRef & "." & doc.ext
                    If System.IO.File.Exists(path) Then

                        ' Regex.Replace removes every run of characters that are neither word
                        ' characters nor spaces. For example, Description "Offer (v2)!" with ext
                        ' "pdf" becomes "Offer v2.pdf" in the temp folder.
                        Dim docTitle As String = GetTempPath() & System.Text.RegularExpressions.Regex.Replace(doc.Description, "[^\w ]+", "") & "." & doc.ext
                        docTitle = GetUniqueFileName(docTitle)

                        ' After Move, the DocRef-named file no longer exists, so only the renamed
                        ' path is collected and later deleted.
                        System.IO.File.Move(path, docTitle)

                        fileList.Add(docTitle)
                    Else
                        ' An early return here means no zip is written at all, even for documents
                        ' already collected.
                        Return False
                    End If
                End If
            Next
        Else
            For Each doc As ClientDataSet.DocumentsRow In DB.Documents
                If LoadDoc(doc, False) = True Then
                    Dim path As String = GetTempPath() & doc.DocRef & "." & doc.ext
                    If System.IO.File.Exists(path) Then
                        fileList.Add(path)
                        Continue For
                    Else
                        If ShowErrors Then DataAccess.MsgBox("Error saving document to export file", MsgBoxStyle.Information, "The Key")
                        ShowError(New Exception("Error saving document to export file"), "")
                        Return False
                    End If
                Else
                    If ShowErrors Then DataAccess.MsgBox("Error loading document - " & doc.Description, MsgBoxStyle.Information, "The Key")
                    ShowError(New Exception("Error loading document - " & doc.Description), "")
                End If
            Next
        End If

        If Not documentsOnly Then
            Dim path As String = GetTempPath() & "Client.xml"
            SaveClass(path, DB)
            Dim contents As String
            contents = GetFileContents(path, "")
            ' Inserting diffgr:hasChanges="modified" before every msdata:rowOrder attribute marks
            ' each row in the saved diffgram as modified. When Import reads the file back, the
            ' rows carry a changed state rather than unchanged.
            contents = Replace(contents, "msdata:rowOrder=", "diffgr:hasChanges=""modified"" msdata:rowOrder=")
            SaveTextToFile(contents, path, "")
            fileList.Add(path)

            ' The history row is added after Client.xml was written, so the export record exists
            ' only in the in-memory DB and not in the exported file.
            DB.History.AddHistoryRow(m_ClientRef, DataAccess.uniqueKey, Now, m_UserRef, Now, m_UserRef, "Client Exported", 1, "", "")
        End If

        ' fileList can be empty in documents-only mode when no document loads; no zip is created
        ' then, yet True is still returned.
        If fileList.Count > 0 Then
            Dim z As New ZipFunctions
            z.ZipFile = filename
            z.ZipAdd(fileList.ToArray)
            ' Every collected temp file is deleted after zipping, including Client.xml and the
            ' renamed document copies.
            fileList.ForEach(AddressOf deleteZipFile)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Deletes the zip file.
    ''' This is used when the method is passed to the for each in a list of strings
    ''' </summary>
    ''' <param name="file">The file.</param>
    Private Sub deleteZipFile(ByVal file As String)
        System.IO.File.Delete(file)
    End Sub

    ''' <summary>
    ''' Returns the path unchanged when it is free. Otherwise it appends (0), (1) and so on until a
    ''' name is unused; for example, if Offer.pdf and Offer(0).pdf both exist, the result is
    ''' Offer(1).pdf.
    ''' </summary>
    Private Shared Function GetUniqueFileName(ByVal file As String) As String
        If Not System.IO.File.Exists(file) Then
            Return file
        End If

        Dim fileInfo As New System.IO.FileInfo(file)
        Dim counter As Integer
        counter = 0
        Dim newPath As String
        newPath = FormatNextPathName(fileInfo, counter)
        While System.IO.File.Exists(newPath)
            counter = counter + 1
            newPath = FormatNextPathName(fileInfo, counter)
        End While
        Return newPath
    End Function

    Private Shared Function FormatNextPathName(ByVal file As System.IO.FileInfo, ByVal counter As Integer) As String
        Dim nameWithoutExtension As String
        ' Extension includes the dot, so "Offer.pdf" (9 chars) minus ".pdf" (4) leaves "Offer". A
        ' name with no extension has an empty Extension and is kept whole.
        nameWithoutExtension = file.Name.Substring(0, file.Name.Length - file.Extension.Length)

        ' The separator is a hard-coded backslash, and counter is inserted as its decimal text.
        Return String.Concat(file.DirectoryName, "\", nameWithoutExtension, "(", counter, ")", file.Extension)
    End Function

    ''' <summary>
    ''' Returns the current value of the NextCaseRefNo counter in setupvalues and stores value + 1
    ''' for the next caller. On first use no row exists, so it returns "1000000" and inserts
    ''' 1000001.
    ''' </summary>
    Function GetNextCaseRef() As String
        Dim value As Long
        Dim tempDs As New DataSet
        tempDs = getDataset("Select FieldValue from setupvalues where FieldName = 'NextCaseRefNo'", m_DBsetting, "")
        If tempDs.Tables(0).Rows.Count = 0 Then
            'if one is not found set it to the starting value
            value = 1000000
            RunSQL("INSERT INTO setupvalues (UID,FieldName,FieldValue) VALUES ('NextCaseRefNo','NextCaseRefNo'," & CStr(value + 1) & ")", m_DBsetting)
        Else
            ' Val reads only the leading number of the stored text. Text with no leading digits
            ' reads as 0, which returns "0" and stores 1.
            value = Val(tempDs.Tables(0).Rows(0)("FieldValue"))
            'increment ref count
            RunSQL("Update setupvalues Set FieldValue = " & CStr(value + 1) & " WHERE FieldName = 'NextCaseRefNo'", m_DBsetting)
        End If
        tempDs = Nothing

        Return value.ToString
    End Function

    ''' <summary>
    ''' Works like GetNextCaseRef but on a separate NextProductCaseRefNo row, so product references
    ''' form their own sequence, also starting at 1000000.
    ''' </summary>
    Function GetNextProductCaseRef() As String
        Dim value As Long
        Dim tempDs As New DataSet
        tempDs = getDataset("Select FieldValue from setupvalues where FieldName = 'NextProductCaseRefNo'", m_DBsetting, "")
        If tempDs.Tables(0).Rows.Count = 0 Then
            'if one is not found set it to the starting value
            value = 1000000
            RunSQL("INSERT INTO setupvalues (UID,FieldName,FieldValue) VALUES ('NextProductCaseRefNo','NextProductCaseRefNo'," & CStr(value + 1) & ")", m_DBsetting)
        Else
            value = Val(tempDs.Tables(0).Rows(0)("FieldValue"))
            'increment ref count
            RunSQL("Update setupvalues Set FieldValue = " & CStr(value + 1) & " WHERE FieldName = 'NextProductCaseRefNo'", m_DBsetting)

        End If
        tempDs = Nothing

        Return value.ToString
    End Function

    ''' <summary>
    ''' Unzips into the temp folder, reads Client.xml into a new ClientDataSet and takes the
    ''' ClientRef of its first Client row. The Custom_Fields and Contacts tables are dropped before
    ''' the set replaces DB and is written back, either through the web service or through
    ''' FillDataset. Returns False when the zip cannot be extracted or the client file has no Client
    ''' row.
    ''' </summary>
    Public Function Import(ByVal filename As String, Optional ByVal ShowErrors As Boolean = True) As Boolean


        Dim z As New ZipFunctions
        z.ZipFile = filename

        If z.UnZip(GetTempPath) Then
            'file has successfully unziped

            Dim tempCD As New ClientDataSet
            ' With constraints off, rows in the file that break keys or relations still load
            ' instead of throwing during LoadClass.
            tempCD.EnforceConstraints = False
            LoadClass(GetTempPath() & "Client.xml", tempCD)

            'load client xml file early so in crash client is still created on server
            If tempCD.Client.Count = 0 Then
                If ShowErrors Then DataAccess.MsgBox("Import Failed error opening client data file : " & GetTempPath() & "Client.xml", MsgBoxStyle.Information, "The Key")
                ShowError(New Exception("Import Failed error opening client data file : " & GetTempPath() & "Client.xml"), "")
                Return False
            End If
            Dim clientRef As String = tempCD.Client.Item(0).ClientRef

            'Load the new client data into temp db ....
            ' and remove tables that we don't want to import data to
            tempCD.Tables.Remove("Custom_Fields")
            ' With these two tables removed, imported contacts and custom fields are never written
            ' back by the save below.
            tempCD.Tables.Remove("Contacts")

            ' Load runs with the imported reference before DB is replaced, so the DB it fills is
            ' overwritten by tempCD two lines later.
            Me.Load(clientRef, "")

            tempCD.Client(0).Last_Modified_Date = Now
            m_ClientRef = clientRef
            DB = tempCD


            ' A Method of "WS" routes the write through SubmitOnline; any other method writes
            ' through FillDataset with True, whereas GetData passes False when reading.
            If m_DBsetting.Method = "WS" Then
                Return Me.SubmitOnline(DB, ShowErrors)
            Else
                Return FillDataset(DB, True)
            End If
        Else
            If ShowErrors Then DataAccess.MsgBox("Import Failed error opening client data file : " & filename, MsgBoxStyle.Information, "The Key")
            ShowError(New Exception("Import Failed error opening client data file : " & filename), "")
            Return False
        End If
    End Function


#End Region

    ''' <summary>
    ''' Fills DB for m_ClientRef. With the "WS" method it calls loadClient4 using the login token,
    ''' client and user references, then copies the dataset, success flag, user and system error
    ''' text and read-only flag from the result. Otherwise it uses FillDataset with False.
    ''' </summary>
    Private Function GetData() As Boolean

        If m_DBsetting.Method = "WS" Then
RetryTheClientLoad:
            Dim wsres As FillResult3
            Try
                Dim ws As crmWS = DataAccess.GetWS(m_DBsetting)
                wsres = ws.loadClient4(Publics.LoginToken.GetToken, m_ClientRef, m_UserRef)
                Me.DB = wsres.DS
                ' Assigning to the function name sets the return value, which is returned when the
                ' Try block falls through to End Function.
                GetData = wsres.Success
                m_LastErrorUserMessage = wsres.UserError
                m_lastError = wsres.SystemError
                ClientReadOnly = wsres.ClientIsReadOnly
            Catch ex As Exception
                'check if the connection erorr is from no connection to the internet and allow user chance to connect
                m_lastError = ex.ToString
                ' Only these two message texts offer the user a retry; any other exception goes
                ' straight to the failure path below.
                If ex.Message.IndexOf("Unable to connect to the remote server") <> -1 _
                    Or ex.Message.IndexOf("underlying connection was closed") <> -1 Then
                    If crmDBA.DataAccess.MsgBox("Unable to connect to the remote server, Please check you are conneted to the internet.", MsgBoxStyle.RetryCancel, "Load Client Failed") = MsgBoxResult.Retry Then
                        ' Jumps back to the label and repeats the whole web-service call. There is
                        ' no retry limit, so it repeats for as long as the user picks Retry.
                        GoTo RetryTheClientLoad
                    End If
                End If
                m_LastErrorUserMessage = "Unable to connect to server"
                DataAccess.ShowError(ex, "WS Load client failed")
                Return False
            End Try
        Else
            Return FillDataset(Me.DB, False)
        End If

    End Function


#Region "Direct WS NEW CLIENT"

    ''' <summary>
    ''' Saves the current client first; if that save fails, it shows a message and returns "".
    ''' Otherwise DB is replaced by an empty set holding a new Client row and a matching Client2 row
    ''' under a fresh key, and the new ClientRef is returned. The new client is only in memory here;
    ''' nothing in this method saves it after the rows are added.
    ''' </summary>
    Public Function CreateClient(ByVal title1 As String, _
                                 ByVal first1 As String, _
                                 ByVal surname1 As String, _
                                 ByVal productType As String, _
                                 ByVal AdminScriptName As String, _
                                 ByVal bisSource As String, _
                                 Optional ByVal title2 As String = "", _
                                 Optional ByVal first2 As String = "", _
                                 Optional ByVal surname2 As String = "", _
                                 Optional ByVal DPA As Integer = 0, _
                                 Optional ByVal AdminRef As String = "", _
                                 Optional ByVal BisCode As String = "", _
                                 Optional ByVal IntroRef As String = "", _
                                 Optional ByVal assignedToRef As String = Nothing, _
                                 Optional ByVal productStatus As String = Nothing, _
                                 Optional ByVal advisor As String = Nothing) As String


        If Me.Save(True) Then
            DB = Nothing
            DB = New ClientDataSet

            Dim thisClient As ClientDataSet.ClientRow = DB.Client.NewClientRow
            thisClient.ClientRef = DataAccess.uniqueKey
            thisClient.Title_1 = title1
            thisClient.FirstName_1 = first1
            thisClient.Surname_1 = surname1
            ' Sex is set to "Male" only for the exact title "Mr". Any other title, including empty
            ' or "Dr", gives "Female", and the second person gets a value even when no second
            ' person was supplied.
            If thisClient.Title_1 = "Mr" Then
                thisClient.Sex_1 = "Male"
            Else
                thisClient.Sex_1 = "Female"
            End If

            thisClient.Title_2 = title2
            thisClient.FirstName_2 = first2
            thisClient.Surname_2 = surname2
            If thisClient.Title_2 = "Mr" Then
                thisClient.Sex_2 = "Male"
            Else
                thisClient.Sex_2 = "Female"
            End If


            If Not advisor Is Nothing Then
                thisClient.Advisor = advisor
            Else
                thisClient.Advisor = Me.m_UserRef
            End If

            thisClient.Status = "Open"
            thisClient.Admin1Ref = AdminRef

            thisClient.LockedOffline = False
            thisClient.Allow_Contact_Via_Email_1 = ""
            thisClient.Allow_Contact_Via_Email_2 = ""
            thisClient.Allow_Contact_Via_Mail_1 = ""
            thisClient.Allow_Contact_Via_Mail_2 = ""

            If Not assignedToRef Is Nothing Then
                thisClient.Admin2Ref = assignedToRef
            End If

            ' The salutation is built only when title1 and first1 are both non-empty. For example,
            ' Mr John Smith with Mrs Jane Smith gives "Mr J Smith & Mrs J Smith", which is cut to
            ' 50 characters if it runs longer.
            If title1 <> "" And first1 <> "" Then
                Dim salu As String = title1 & " " & first1.Substring(0, 1) & " " & surname1
                If first2 <> "" Then
                    salu = salu & " & " & title2 & " " & first2.Substring(0, 1) & " " & surname2
                End If
                If salu.Length > 50 Then
                    salu = salu.Substring(0, 50)
                End If
                thisClient.Salutation = salu
            End If


            If bisSource <> "" Then thisClient.Source = bisSource

            If BisCode <> "" Then thisClient.Source_code = BisCode


            If IntroRef <> "" Then thisClient.Introducer = IntroRef


            ' A DPA of 1 gives "Yes" and 2 gives "No"; any other value, including the default 0,
            ' leaves DPA_optout unset.
            Select Case DPA
                Case 1 : thisClient.DPA_optout = "Yes"
                Case 2 : thisClient.DPA_optout = "No"
            End Select

            ' m_ClientRef is set before the rows are added so the Client2 row, and any product or
            ' admin items created below, use the new reference.
            Me.m_ClientRef = thisClient.ClientRef
            DB.Client.AddClientRow(thisClient)
            Dim thisClient2 As ClientDataSet.Client2Row = DB.Client2.NewClient2Row
            thisClient2.ClientRef = Me.m_ClientRef
            DB.Client2.AddClient2Row(thisClient2)

            ' "Mortgage & Protection" is rewritten to "Mortgage" for the product while
            ' FactFindType becomes "MortgageGI". Product types not listed here leave FactFindType
            ' unchanged.
            Select Case productType
                Case "Mortgage & Protection" : productType = "Mortgage" : FactFindType = "MortgageGI"
                Case "Mortgage" : FactFindType = "Mortgage"
                Case "Insurance" : FactFindType = "GI"
                Case "Loan" : FactFindType = "Secured Loan"
            End Select

            'set this so this client shows up in the adviser dashboard of pending fact finds !
            FactFindReviewed = Now

            thisClient = Nothing


            ' An initial product is created only when a product type was given and the system
            ' setting CreateIntialProduct equals "True". Status actions are then applied to it,
            ' and admin items are created only when a script name was given.
            If productType <> "" AndAlso (SystemData.GetValue("CreateIntialProduct", "") = "True") Then
                Dim pid As String = Me.CreateProduct(productType, False, True, productStatus)
                ApplyProductStatusChangedStatusActions(pid)
                If AdminScriptName <> "" Then
                    CreateAdminItems(pid, AdminScriptName)
                End If

            End If

            Return Me.m_ClientRef
        Else
            DataAccess.MsgBox("Error creating client", MsgBoxStyle.Information, "The Key")
            Return ""
        End If
    End Function

#End Region


#Region "Tasks"

    ''' <summary>
    ''' Builds a ClientTasks row and adds it to DB, returning its TaskID, which is generated when
    ''' none is passed. Defaults are: due now, status "Outstanding", priority "Normal" (also used
    ''' when priority is empty), and the current user when no NewUserRef is given. A null or blank
    ''' productID is stored as DBNull.
    ''' </summary>
    Public Function CreateTask(ByVal productID As String, _
                               Optional ByVal docRef As String = "", _
                               Optional ByVal description As String = "", _
                               Optional ByVal AdminRef As String = "", _
                               Optional ByVal TimeTakenMins As Integer = 0, _
                               Optional ByVal due As String = "", _
                               Optional ByVal NewUserRef As String = "", _
                               Optional ByVal taskID As String = "", _
                               Optional ByVal priority As String = "Normal", _
                               Optional ByVal status As String = "Outstanding", _
                               Optional ByVal appointmentUID As String = Nothing, _
                               Optional ByVal appointmentLocation As String = Nothing, _
                               Optional ByVal GroupName As String = Nothing, _
                               Optional ByVal Notes As String = Nothing) As String

        Dim thisTask As ClientDataSet.ClientTasksRow
        thisTask = DB.ClientTasks.NewClientTasksRow
        thisTask.UID = DataAccess.uniqueKey
        If taskID = "" Then
            taskID = DataAccess.uniqueKey
        End If
        thisTask.TaskID = taskID
        thisTask.ClientRef = Me.m_ClientRef
        If productID Is Nothing OrElse _
           productID.Trim = String.Empty Then
            thisTask.SetProductIDNull()
        Else
            thisTask.ProductID = productID
        End If
        thisTask.Created_Date = Now
        If due = "" Then
            thisTask.DateDue = Now
        Else
            ' The due text is converted to a date, and text that cannot be read as a date throws.
            ' GetAuditCheckTask passes Now, which arrives here as text and is parsed back.
            thisTask.DateDue = CType(due, DateTime)
        End If

        thisTask.Status = status

        If priority = "" Then
            thisTask.Priority = "Normal"
        Else
            thisTask.Priority = priority
        End If
        thisTask.Further_Action_Req = False
        If NewUserRef = "" Then
            thisTask.UserRef = Me.m_UserRef
        Else
            thisTask.UserRef = NewUserRef
        End If


        If docRef <> "" Then thisTask.DocRef = docRef

        If description <> "" Then thisTask.Description = description

        If AdminRef <> "" Then thisTask.AdminRef = AdminRef

        If TimeTakenMins > 0 Then thisTask.Time_Spent = TimeTakenMins

        ' One fixed description value forces the status to "Complete", overriding the status
        ' argument.
        If description = "Accessed Trigold" Then thisTask.Status = "Complete"

        If appointmentUID IsNot Nothing Then
            thisTask.AppointmentUID = appointmentUID
        End If

        If appointmentLocation IsNot Nothing Then
            thisTask.AppointmentLocation = appointmentLocation
        End If

        If Not GroupName Is Nothing Then
            thisTask.GroupName = GroupName
        End If

        If Not Notes Is Nothing Then
            thisTask.Notes = Notes
        End If


        ' The task exists only in the in-memory DB until the client is saved.
        DB.ClientTasks.AddClientTasksRow(thisTask)
        Return thisTask.TaskID
    End Function

    ''' <summary>
    ''' Determines whether the appointment task with the given description is complete.
    ''' </summary>
    ''' <param name="appointmentUID">The appointment UID.</param>
    ''' <param name="description">The task description.</param>
    Public Function IsAppointmentTaskComplete(ByVal appointmentUID As String, ByVal description As String) As Boolean
        ' Only the first matching task is checked. The status comparison ignores case, so
        ' "complete" also counts, and no match returns False.
        Dim results As ClientTasksRow() = DB.ClientTasks.Select("AppointmentUID = " + dbS(appointmentUID) + " AND description = " + dbS(description))

        If results.Length = 0 Then
            Return False
        End If

        Return String.Compare(results(0).Status, "Complete", True) = 0
    End Function

    ''' <summary>
    ''' Deletes the tasks by appointment UID.
    ''' </summary>
    ''' <param name="appointmentUID">The appointment UID.</param>
    Public Sub DeleteTasksByAppointmentUID(ByVal appointmentUID As String)
        ' Only tasks not yet Complete are touched. "Appointment Feedback" tasks are marked
        ' Complete and kept; all others are deleted, which removes newly added rows outright and
        ' marks other rows as deleted.
        Dim results As ClientTasksRow() = DB.ClientTasks.Select("AppointmentUID = " + dbS(appointmentUID) + " AND Status <> 'Complete'")

        For Each TaskRecord As ClientTasksRow In results
            If TaskRecord.Description = "Appointment Feedback" Then
                TaskRecord.Status = "Complete"
            Else
                TaskRecord.Delete()
            End If
        Next
    End Sub

    Public Function GetTasksByProduct(ByVal productID As String) As DataSet
        Dim dt As DataTable
        dt = DB.ClientTasks.Clone
        ' Clone copies the ClientTasks schema without rows; the matching rows are passed with it
        ' to ConvertToDataset, so the result is detached from DB.
        Return DataAccess.ConvertToDataset(DB.ClientTasks.Select("[productid] = " & dbS(productID)), dt)
    End Function

    ''' <summary>
    ''' Returns the existing AUDIT_TASK-group task for this client and product if one exists.
    ''' Otherwise it creates an "Audit check required" task due now and assigned to AsignToRef (the
    ''' current user when empty), then finds it again by client reference and TaskID to return the
    ''' typed row.
    ''' </summary>
    Public Function GetAuditCheckTask(ByVal productID As String, ByVal AsignToRef As String) As ClientDataSet.ClientTasksRow
        Dim tasks As ClientTasksRow()
        tasks = DB.ClientTasks.Select(String.Format("ClientRef={0} AND productID={1} AND GroupName={2}", _
                                       dbS(m_ClientRef), dbS(productID), dbS(AUDIT_TASK)))
        If tasks.Length > 0 Then
            Return tasks(0)
        End If
        Return DB.ClientTasks.FindByClientRefTaskID(m_ClientRef, Me.CreateTask(productID, _
                                                            "", "Audit check required", "", 0, Now, AsignToRef, _
                                                            , , , , , AUDIT_TASK))
    End Function

    ''' <summary>
    ''' Only looks up the first task in the group named by VEx.VExData.InstructionTaskGroupName for
    ''' the product; nothing is created, and Nothing is returned when there is no match.
    ''' </summary>
    Public Function GetVExInstructionTask(ByVal productID As String) As ClientDataSet.ClientTasksRow
        Dim tasks As ClientTasksRow()
        tasks = DB.ClientTasks.Select(String.Format("ClientRef={0} AND productID={1} AND GroupName={2}", _
                                       dbS(m_ClientRef), dbS(productID), dbS(VEx.VExData.InstructionTaskGroupName)))
        If tasks.Length > 0 Then
            Return tasks(0)
        End If
        Dim row As ClientTasksRow
        Return row
    End Function

#End Region

#Region "Client Search"
    ''' <summary>
    ''' Searches this instance.
    ''' </summary>
    ''' <returns>Search Object</returns>
    Function Search() As Clients.Search
        ' Uses only the database settings, not this client's data.
        Return New Clients.Search(m_DBsetting)
    End Function
#End Region

#Region "MTE FORM"

    Public Function GetMTEformsByProduct(ByVal productID As String) As DataSet
        Dim dt As DataTable
        dt = DB.MTE.Clone
        ' Copies the MTE rows for the product into a new dataset built on a schema-only clone of
        ' the MTE table.
        Return DataAccess.ConvertToDataset(DB.MTE.Select("[productid] = " & dbS(productID)), dt)
    End Function

    ''' <summary>
    ''' Returns the MainID of the first MTE row with FormType 'AIP' for the product, or "" when
    ''' there is none.
    ''' </summary>
    Public Function GetMTE_AIP_mainID(ByVal productID As String) As String
        Dim dt As DataTable
        dt = DB.MTE.Clone
        Dim ds As DataSet = DataAccess.ConvertToDataset(DB.MTE.Select("[FormType] = 'AIP' AND [productid] = " & dbS(productID)), dt)
        If ds.Tables.Count = 0 Then Return ""
        If ds.Tables(0).Rows.Count = 0 Then Return ""

        Return ds.Tables(0).Rows(0).Item("MainID")
    End Function

    ''' <summary>
    ''' Finds the form by MainID alone, whatever the product. An existing row keeps its FormType and
    ''' FormName and has only its dates and statuses updated. A missing row returns False when
    ''' UpdateOnly is set; otherwise a new row is created for the product. Returns True whenever a
    ''' row was updated or created.
    ''' </summary>
    Public Function UpdateMTEform(ByVal productID As String, ByVal MainID As String, ByVal FormType As String, ByVal FormName As String, ByVal Last_Updated As Date, ByVal ApplicationStatus As String, ByVal TransmissionStatus As String, ByVal LenderStatus As String, ByVal UpdateOnly As Boolean) As Boolean

        Dim row() As ClientDataSet.MTERow = DB.MTE.Select("[MainID] = " & dbS(MainID))
        Dim thisTask As ClientDataSet.MTERow
        If row.Length > 0 Then
            'update
            thisTask = row(0)
        Else
            If UpdateOnly Then Return False

            thisTask = DB.MTE.NewMTERow
            thisTask.ClientRef = Me.ClientRef
            thisTask.ProductID = productID
            thisTask.UID = DataAccess.uniqueKey
            thisTask.MainID = MainID
            thisTask.FormType = FormType
            thisTask.FormName = FormName
            DB.MTE.AddMTERow(thisTask)
        End If

        ' Last_Updated is passed as text because that is the form updateDate takes here.
        updateDate(thisTask, "Last_Updated", CType(Last_Updated, String))
        updateString(thisTask, "ApplicationStatus", ApplicationStatus)
        updateString(thisTask, "TransmissionStatus", TransmissionStatus)
        updateString(thisTask, "LenderStatus", LenderStatus)
        Return True
    End Function
#End Region

#Region "Funds"

    ''' <summary>
    ''' Copies the product's fund rows and adds Percentage and Value columns to the copy only. The
    ''' total is the sum of Units × Price, and each row's share is 100 / total × its value. For
    ''' example, 10 units at 2.5 and 30 units at 2.5 give a total of 100, percentages 25.0 and 75.0,
    ''' and values 25.00 and 75.00. The total is also returned through TotalValue.
    ''' </summary>
    Public Function GetFundsByProduct(ByVal productID As String, ByRef TotalValue As Double) As DataSet

        Dim ds As DataSet
        ds = DataAccess.ConvertToDataset(DB.ClientFunds.Select("[productid] = " & dbS(productID)), DB.ClientFunds.Clone)
        ds.Tables("ClientFunds").Columns.Add("Percentage", GetType(Double))
        ds.Tables("ClientFunds").Columns.Add("Value", GetType(Double))
        Dim row As ClientDataSet.ClientFundsRow

        Dim total As Double
        For Each row In ds.Tables("ClientFunds").Rows
            total += row.Units * row.Price
        Next
        For Each row In ds.Tables("ClientFunds").Rows
            ' The formatted text is stored in Double columns, so the value kept is the rounded
            ' number: one decimal place for Percentage and two for Value.
            row.Item("Percentage") = (100 / total * (row.Units * row.Price)).ToString("#.0")
            row.Item("Value") = Format((row.Units * row.Price), "#.00")
        Next
        TotalValue = total
        Return ds


    End Function

    ''' <summary>
    ''' Adds an otherwise empty fund row with a new UID for the product and returns it for the
    ''' caller to fill in.
    ''' </summary>
    Public Function CreateFund(ByVal productID As String) As ClientDataSet.ClientFundsRow
        Dim thisFund As ClientDataSet.ClientFundsRow
        thisFund = DB.ClientFunds.NewClientFundsRow
        thisFund.ClientRef = Me.m_ClientRef
        thisFund.ProductID = productID
        thisFund.UID = DataAccess.uniqueKey
        DB.ClientFunds.AddClientFundsRow(thisFund)
        Return thisFund
    End Function

#End Region
#Region "Contacts"

    ''' <summary>
    ''' Searches only the in-memory Contacts, unlike GetContactRow, which falls back to the
    ''' database. A missing contact shows a message box and returns Nothing.
    ''' </summary>
    Public Function getContact(ByVal ref As String) As ClientDataSet.ContactsRow
        getContact = DB.Contacts.FindByContactRef(ref)
        If getContact Is Nothing Then
            DataAccess.MsgBox("Error finding contact", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "The Key")
        End If
    End Function

#End Region

    Public Function GetComsByProduct(ByVal productID As String) As DataSet
        ' Copies the product's commission rows into a new dataset built on a schema-only clone of
        ' the Commissions table.
        Return DataAccess.ConvertToDataset(DB.Commissions.Select("[productid] = " & dbS(productID)), DB.Commissions.Clone)
    End Function

End Class
