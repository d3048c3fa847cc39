' Holds the program's shared state and helper routines as shared members of one class: database
' settings and connections, the logged-on user's system data, the current client, the license and
' integration links. Client work runs through LoadClient, which first saves any open client
' through SaveClient and then applies branch, advisor, sync-lock and secondary-instance rules that
' can leave the client read-only. SaveClient applies those read-only rules again after every save.
' Document creation copies a template into the temp folder, opens it in a Word view or the shell,
' and records whether the user kept the result. Most helpers read the shared User, CurrentUser and
' ClientData, so these must be set before the helpers are called. The income and expenditure
' region keeps a baseline row for each type and applicant, and adds a reportable row when a later
' value moves past a configured percentage.
Imports System.Windows.Forms
Imports System.Xml
Imports crmDBA.UserData
Imports crmDBA
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Web.Services.Protocols
Imports GalnoRix.Intergration
Public Class GlobalApp



    Private Shared _License As License
    Private Shared _Connections As crmDBA.DBConnections
    Private Shared _DBsettings As crmDBA.DataAccess.DBSetting
    Private Shared _User As SystemData 'is set when user logged on
    Private Shared _CurrentUser As crmDBA.UserData.UsersRow
    Private Shared _ClientData As crmDBA.Client
    Private Shared _Links As crmLinks.Links
    Private Shared _Outlook As crmLinks.OutlookLinks
    Private Shared _Commission As CommissionAccess
    Private Shared _AutoHideMenu As Boolean
    Private Shared _Contacts As Contacts
    Private Shared _GridConfig As GridConfig
    Private Shared _AutoInsuranceQuote As Boolean
    Private Shared _FactFindOn As Boolean
    Private Shared _GlobalVars As globalVar
    Private Shared _Network_Code As String
    ''' <summary>
    ''' Starts as an empty string, so readers get "" until it is assigned.
    ''' </summary>
    Private Shared _InstallID As String = ""
    Private Shared _LastError As String
    Private Shared _WorkingOffline As Boolean

    Private Shared _Pink_chkIP As Boolean
    Private Shared _Pink_chkGI As Boolean
    Private Shared _PinkMoveBuild As Boolean
    ''' <summary>
    ''' Starts with no tables. GetOrigoOccCode and GetOrigoOccClass return "" until a table is
    ''' loaded into it.
    ''' </summary>
    Private Shared _OccupationsDataset As New DataSet

    ''' <summary>
    ''' Raised only by OpenProductWindow. Subscribers decide what is opened for the given id.
    ''' </summary>
    Public Shared Event OpenProductWindowEvent(ByVal id As String)
    ''' <summary>
    ''' Raised only after ValidateIntegration accepts the request. The ByRef parameters let handlers
    ''' replace the client or request objects seen by the caller.
    ''' </summary>
    Public Shared Event ExecuteIntegrationEvent(ByRef Client As crmDBA.Client, ByRef ClientInfo As ClientInformation, ByVal Type As eIntegrationType)
    ''' <summary>
    ''' Raised by ShowVersions, after the new version value has been written to the user settings.
    ''' </summary>
    Public Shared Event KeyVersionChanged()

    ''' <summary>
    ''' When True, LoadClient and SaveClient force the loaded client to read-only.
    ''' </summary>
    Private Shared _secondaryInstance As Boolean
    Private Shared _IsFactFindSnapshotEditing As Boolean = False

    ''' <summary>
    ''' One shared cryptographic generator. SecureRandom draws from it for RandomPassword.
    ''' </summary>
    Private Shared ReadOnly _Random As New Security.Cryptography.RNGCryptoServiceProvider()

    ''' <summary>
    ''' Runs once, before any shared member is first used, so Connections, DBsettings, Links and
    ''' GlobalVars already exist at first access. License, User, CurrentUser, ClientData and the
    ''' other objects stay Nothing until code elsewhere assigns them.
    ''' </summary>
    Shared Sub New()
        Connections = New crmDBA.DBConnections
        DBsettings = New crmDBA.DataAccess.DBSetting
        Links = New crmLinks.Links
        GlobalVars = New crmDBA.globalVar
    End Sub

    Shared Property OccupationsDataset() As DataSet
        Get
            Return _OccupationsDataset
        End Get
        Set(ByVal value As DataSet)
            _OccupationsDataset = value
        End Set
    End Property

    ''' <summary>
    ''' Enables the offline-lock checks in LoadClient when set.
    ''' </summary>
    Private Shared _syncAvailable As Boolean
    Shared Property SyncAvailable() As Boolean
        Get
            Return _syncAvailable
        End Get
        Set(ByVal value As Boolean)
            _syncAvailable = value
        End Set
    End Property

    Public Shared Property License() As License
        Get
            Return _License
        End Get
        Set(ByVal value As License)
            _License = value
        End Set
    End Property

    Public Shared Property Connections() As crmDBA.DBConnections
        Get
            Return _Connections
        End Get
        Set(ByVal value As crmDBA.DBConnections)
            _Connections = value
        End Set
    End Property

    Public Shared Property DBsettings() As crmDBA.DataAccess.DBSetting
        Get
            Return _DBsettings
        End Get
        Set(ByVal value As crmDBA.DataAccess.DBSetting)
            _DBsettings = value
        End Set
    End Property

    Public Shared Property User() As SystemData
        Get
            Return _User
        End Get
        Set(ByVal value As SystemData)
            _User = value
        End Set
    End Property

    Public Shared Property CurrentUser() As crmDBA.UserData.UsersRow
        Get
            Return _CurrentUser
        End Get
        Set(ByVal value As crmDBA.UserData.UsersRow)
            _CurrentUser = value
        End Set
    End Property

    Public Shared Property ClientData() As crmDBA.Client
        Get
            Return _ClientData
        End Get
        Set(ByVal value As crmDBA.Client)
            _ClientData = value
        End Set
    End Property

    Public Shared Property Links() As crmLinks.Links
        Get
            Return _Links
        End Get
        Set(ByVal value As crmLinks.Links)
            _Links = value
        End Set
    End Property

    Public Shared Property Outlook() As crmLinks.OutlookLinks
        Get
            Return _Outlook
        End Get
        Set(ByVal value As crmLinks.OutlookLinks)
            _Outlook = value
        End Set
    End Property

    Public Shared Property Commission() As CommissionAccess
        Get
            Return _Commission
        End Get
        Set(ByVal value As CommissionAccess)
            _Commission = value
        End Set
    End Property

    Public Shared Property AutoHideMenu() As Boolean
        Get
            Return _AutoHideMenu
        End Get
        Set(ByVal value As Boolean)
            _AutoHideMenu = value
        End Set
    End Property

    Public Shared Property Contacts() As Contacts
        Get
            Return _Contacts
        End Get
        Set(ByVal value As Contacts)
            _Contacts = value
        End Set
    End Property

    Public Shared Property GridConfig() As GridConfig
        Get
            Return _GridConfig
        End Get
        Set(ByVal value As GridConfig)
            _GridConfig = value
        End Set
    End Property

    Public Shared Property AutoInsuranceQuote() As Boolean
        Get
            Return _AutoInsuranceQuote
        End Get
        Set(ByVal value As Boolean)
            _AutoInsuranceQuote = value
        End Set
    End Property

    Public Shared Property FactFindOn() As Boolean
        Get
            Return _FactFindOn
        End Get
        Set(ByVal value As Boolean)
            _FactFindOn = value
        End Set
    End Property

    Public Shared Property GlobalVars() As globalVar
        Get
            Return _GlobalVars
        End Get
        Set(ByVal value As globalVar)
            _GlobalVars = value
        End Set
    End Property

    Public Shared Property InstallID() As String
        Get
            Return _InstallID
        End Get
        Set(ByVal value As String)
            _InstallID = value
        End Set
    End Property

    ''' <summary>
    ''' The program's name, the title of its messages and of its main window.
    ''' </summary>
    Public Shared ReadOnly Property AppName() As String
        Get
            Return Application.ProductName
        End Get
    End Property

    Public Shared Property LastError() As String
        Get
            Return _LastError
        End Get
        Set(ByVal value As String)
            _LastError = value
        End Set
    End Property

    ''' <summary>
    ''' Read by LoadClient to decide read-only access under sync locking, and by SaveClient to
    ''' record that changes were made offline.
    ''' </summary>
    Public Shared Property WorkingOffline() As Boolean
        Get
            Return _WorkingOffline
        End Get
        Set(ByVal value As Boolean)
            _WorkingOffline = value
        End Set
    End Property

    Public Shared Property SecondaryInstance() As Boolean
        Get
            Return _secondaryInstance
        End Get
        Set(ByVal value As Boolean)
            _secondaryInstance = value
        End Set
    End Property

    Public Shared Property Pink_chkIP() As Boolean
        Get
            Return _Pink_chkIP
        End Get
        Set(ByVal value As Boolean)
            _Pink_chkIP = value
        End Set
    End Property

    Public Shared Property Pink_chkGI() As Boolean
        Get
            Return _Pink_chkGI
        End Get
        Set(ByVal value As Boolean)
            _Pink_chkGI = value
        End Set
    End Property

    Public Shared Property PinkMoveBuild() As Boolean
        Get
            Return _PinkMoveBuild
        End Get
        Set(ByVal value As Boolean)
            _PinkMoveBuild = value
        End Set
    End Property

    ''' <summary>
    ''' Stored through the VB registry settings helpers under the "thekey" application and "Login"
    ''' section, so the flag survives a restart. A missing value reads as "False". SaveClient sets
    ''' the flag when the client has changes while working offline.
    ''' </summary>
    Public Shared Property HasMadeChangesOffline() As Boolean
        Get
            Return CBool(GetSetting("thekey", "Login", "HasMadeChangesOffline", "False"))
        End Get
        Set(ByVal value As Boolean)
            SaveSetting("thekey", "Login", "HasMadeChangesOffline", value.ToString)
        End Set
    End Property

    Public Shared Property IsFactFindSnapshotEditing() As Boolean
        Get
            Return _IsFactFindSnapshotEditing
        End Get
        Set(ByVal value As Boolean)
            _IsFactFindSnapshotEditing = value
        End Set
    End Property

    ''' <summary>
    ''' Keeps only the most recent control made by FactFindControlFromSetUp.
    ''' </summary>
    Private Shared _FactFindControlFromSetUp As FactFindNew.IFactFindControl = Nothing

    Public Shared Function FactFindControlFromSetUp() As FactFindNew.IFactFindControl

        ' Every call loads the assembly again and creates a new instance. Callers that hold
        ' earlier results therefore keep separate objects, and the field points only at the newest
        ' one.
        _FactFindControlFromSetUp = GetFactfindControlFromDll()
        Return _FactFindControlFromSetUp

    End Function

    ''' <summary>
    ''' Sends one usage record describing this install and its environment to the web service. The
    ''' display name is the logged-on user's full name, or "Pre Login" when no one has logged on
    ''' yet.
    ''' </summary>
    Shared Sub AddUserLog(ByVal UserName As String, ByVal EmailAddress As String, ByVal FSAnumber As String, ByVal Install_id As String, ByVal SiteRef As String, ByVal HasTrigold As Boolean, ByVal TrigoldLastUpdatedDate As Date, ByVal HasMB As Boolean, ByVal MBLastUpdatedDate As Date, ByVal HasMTE As Boolean, ByVal MTELastUpdatedDate As Date, ByVal Os As String, ByVal ScreenResolution As String, ByVal DotNetFrameWorkVersion As String, ByVal OfficeVersion As String, ByVal IsKeyProxyServerEnabled As Boolean, ByVal ProxyServerAddress As String)

        Dim oName As String

        Dim ws As New sollaVik.MI

        ' The proxy settings must be applied to the service object before its first call.
        crmDBA.Proxy.SetWebService(ws)

        oName = "Pre Login"
        If Not CurrentUser Is Nothing Then
            oName = CurrentUser.Firstname & " " & CurrentUser.Surname
        End If
        ' Cut to 50 characters for the service. TrimEnd is applied afterwards, so a trailing space
        ' left by the cut is removed: a 51-character name whose 50th character is a space is sent
        ' with 49 characters.
        If oName.Length > 50 Then oName = oName.Substring(0, 50)

        ' When no network is available the record is dropped without any message or retry.
        If My.Computer.Network.IsAvailable Then
            ws.AddUserLog1("<NETWORK_CODE>", UserName, EmailAddress, FSAnumber, Install_id, SiteRef, HasTrigold, TrigoldLastUpdatedDate, HasMB, MBLastUpdatedDate, HasMTE, MTELastUpdatedDate, Os, ScreenResolution, DotNetFrameWorkVersion, OfficeVersion, IsKeyProxyServerEnabled, ProxyServerAddress, oName.TrimEnd)
        End If

    End Sub

    ''' <summary>
    ''' Writes one event to the event log with the license's network id and key, the install id and
    ''' the user name, which is truncated to 50 characters. License must already be set, or the call
    ''' fails.
    ''' </summary>
    Shared Sub AddMI(ByVal Event_Type As cMI.MiEventTypes, ByVal Notes As String)
        Dim mi As cMI
        Dim oName As String

        oName = "Pre Login"
        If Not CurrentUser Is Nothing Then
            ' This uses the login name, whereas AddUserLog uses first name and surname.
            oName = CurrentUser.User_Name
        End If
        If oName.Length > 50 Then oName = oName.Substring(0, 50)

        mi = New cMI()
        mi.AddLog(Event_Type, License.NetworkID, License.LicenseKey, InstallID, oName.TrimEnd, Notes)
        mi = Nothing
    End Sub

    ''' <summary>
    ''' Records an error event with the program version placed before the notes. Example: version
    ''' 1.2 and notes "x" give "1.2 x".
    ''' </summary>
    Shared Sub AddMIerror(ByVal notes As String, Optional ByVal filenameToSend As String = "")

        notes = Application.ProductVersion & " " & notes
        AddMI(cMI.MiEventTypes.General_Error, notes)

        ' Only when a file path is given is the same text also emailed to support, with that file
        ' attached, through SendEmailWS.
        If filenameToSend <> "" Then

            notes = notes

            SendEmailWS("support.one@vendor.example;support.two@vendor.example", "MI Error data - LicenseKey " & License.LicenseKey, notes, filenameToSend)

        End If


    End Sub

    ''' <summary>
    ''' Looks up a template by its document reference and hands its description to the
    ''' description-based CreateDoc. An unknown reference shows an error box and returns False.
    ''' </summary>
    Shared Function CreateDocFromRef(ByVal templateRef As String) As Boolean
        Dim Template = User.db.DocTemplates.FindByDocRef(templateRef)
        If Not Template Is Nothing Then
            Return CreateDoc(Template.Description)
        Else
            MessageBox.Show(String.Format("Unable to create document because template '{0}' was not found.", templateRef) & vbCrLf & vbCrLf & "Check your document template configuration.", "Document Template Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Set by both CreateDoc overloads. True only when the last created document was saved or
    ''' imported into the client.
    ''' </summary>
    Private Shared mCreateDoc_LastDocSaved As Boolean

    Shared Function CreateDoc_LastDocSaved() As Boolean
        Return mCreateDoc_LastDocSaved
    End Function

    ''' <summary>
    ''' Builds a document for an explicit client rather than the shared ClientData. If
    ''' GetPathForTemplate is True, templateFileName is taken as a template description: that
    ''' template is fetched into the temp folder, and its path and description replace the
    ''' arguments.
    ''' </summary>
    Shared Function CreateDoc(ByVal client As crmDBA.Client, ByVal description As String, ByVal templateFileName As String, Optional ByVal productId As String = "", Optional ByVal SaveAsPDF As Boolean = False, Optional ByVal GetPathForTemplate As Boolean = False)
        Dim vars As DataSet
        Dim frmView As WordView

        ' Reset first, so an early return never reports a save from an earlier call.
        mCreateDoc_LastDocSaved = False

        If templateFileName = "" Then
            Return False
        End If

        If GetPathForTemplate Then
            Dim template = User.FindDocByDescription(templateFileName)

            If template Is Nothing Then
                DataAccess.MsgBox("Please select a template in setup", MsgBoxStyle.Information, "The Key")
                Return False
            Else
                ' When getDoc fails, templateFileName keeps the description text. The Dir check
                ' below then normally rejects it as a missing file.
                If User.getDoc(template) Then
                    templateFileName = DBsettings.TempFilePath & template.DocRef & "." & template.Ext
                    description = template.Description
                End If
            End If
        End If

        ' Dir returns "" when no file matches the path. The missing template is logged and
        ' reported, and False is returned.
        If Dir(templateFileName) = "" Then
            Dim errorMessage = "Error - Template file " & templateFileName & " Not found"
            crmDBA.DataAccess.LogError(errorMessage)
            AddMIerror(errorMessage)
            Return False
        End If

        ' The merge data for the template comes from the client, limited to productId when one is
        ' given.
        vars = client.getDataSetForPrint(productId, User)

        Try
            Dim email As String

            email = client.DB.Client(0).Email_1

            ' A read-only client always produces a PDF, even when the caller asked for an editable
            ' document.
            If SaveAsPDF = False Then
                SaveAsPDF = client.ClientReadOnly
            End If


            frmView = New WordView(vars, WordView.RunMode.NewDocument, templateFileName, description, productId, "", email, SaveAsPDF, client.ClientReadOnly)

            frmView.ShowDialog()

            ' SaveOnClose is read before Dispose, while the form still holds it.
            mCreateDoc_LastDocSaved = frmView.SaveOnClose

            frmView.Dispose()
            frmView = Nothing

            Return True

        Catch ex As Exception
            crmDBA.DataAccess.LogError("Error opening Word View " & ex.ToString)
            AddMIerror(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Creates a document from the template whose description is templateName, for the shared
    ''' ClientData. The template's file extension picks the path: Word files open in WordView,
    ''' XLS-type files open in the shell and are imported, and other files open in the shell with an
    ''' optional import. The temp copy is deleted afterwards.
    ''' </summary>
    Shared Function CreateDoc(ByVal templateName As String, Optional ByVal productId As String = "", Optional ByVal SaveAsPDF As Boolean = False, Optional ByVal taskID As String = "") As Boolean
        Dim vars As DataSet
        Dim frmView As WordView
        mCreateDoc_LastDocSaved = False

        If templateName = "" Then
            Return False
        End If

        ' A description with no matching template tells the user to pick one in setup.
        Dim template As DocTemplatesRow = User.FindDocByDescription(templateName)

        If template Is Nothing Then
            DataAccess.MsgBox("Please select a template in setup", MsgBoxStyle.Information, "The Key")
            Return False
        End If

        ' getDoc places the template under TempFilePath as DocRef.Ext. The next line rebuilds that
        ' path: DocRef "A1" with Ext "docx" becomes TempFilePath & "A1.docx".
        If User.getDoc(template) Then

            Dim fileName As String = DBsettings.TempFilePath & template.DocRef & "." & template.Ext

            vars = ClientData.getDataSetForPrint(productId, User)

            Try
                Dim email As String
                email = ClientData.DB.Client(0).Email_1

                ' A read-only template always produces a PDF.
                If template._ReadOnly Then : SaveAsPDF = True : End If

                ' ToUpper makes the extension check case-insensitive, so "docx" and "DOCX" both
                ' open in WordView.
                If template.Ext.ToUpper = "DOC" Or template.Ext.ToUpper = "DOCX" Then
                    frmView = New WordView(vars, WordView.RunMode.NewDocument, fileName, template.Description, productId, taskID, email, SaveAsPDF, template._ReadOnly)

                    frmView.ShowDialog()

                    mCreateDoc_LastDocSaved = frmView.SaveOnClose

                    frmView.Dispose()
                    frmView = Nothing
                ElseIf template.Ext.ToUpper.StartsWith("XLS") Then
                    Dim oldLen As Int64
                    Dim oldDateTime As Date

                    ' Size and timestamp are captured before the shell waits on the file, so the
                    ' code can tell afterwards whether the user saved.
                    oldLen = FileLen(fileName)
                    oldDateTime = FileDateTime(fileName)
                    DataAccess.ShellandWait(fileName, "")

                    ' If either the size or the timestamp is unchanged, the user is asked. A file
                    ' saved with a new time but the same length still triggers the question.
                    If oldLen = FileLen(fileName) Or oldDateTime = FileDateTime(fileName) Then
                        If DataAccess.MsgBox("Do you want to add this document to the client record?", MsgBoxStyle.YesNo, "The Key") = MsgBoxResult.No Then
                            ' Declining deletes the temp copy and returns False without importing.
                            If System.IO.File.Exists(fileName) Then Kill(fileName)
                            Return False
                        End If
                    End If

                    ' The spreadsheet is imported without a task id, even when one was passed.
                    ClientData.ImportDoc(fileName, template.Description, productId, "", True)

                    mCreateDoc_LastDocSaved = True
                Else
                    ' Any other file type opens in its associated program. It is imported only if
                    ' the user agrees afterwards.
                    DataAccess.ShellandWait(fileName, "")

                    If DataAccess.MsgBox("Do you want to add a copy of this document to the client record?", MsgBoxStyle.YesNo, "Save Document") = MsgBoxResult.Yes Then
                        ClientData.ImportDoc(fileName, template.Description, productId, taskID)

                        mCreateDoc_LastDocSaved = True
                    End If
                End If

                ' The temp copy is removed after each branch that gets this far. Only the XLS "No"
                ' answer returns earlier, and it deletes the file itself.
                If System.IO.File.Exists(fileName) = True Then
                    Kill(fileName)
                End If

                Return True
            Catch ex As Exception
                crmDBA.DataAccess.LogError("Error opening Word View " & ex.ToString)
                AddMIerror(ex.ToString)
                Return False
            End Try
        Else
            ' When the template cannot be fetched, the failure is logged and reported, and the
            ' function ends with its default value, False.
            crmDBA.DataAccess.LogError("Error loading template " & template.DocRef)
            AddMIerror(User.m_lastError)

        End If

    End Function

    ''' <summary>
    ''' Sends a plain email through the web service. The result is True only when the service
    ''' replies exactly "Success". Any other reply, or an exception, shows a message box and returns
    ''' False.
    ''' </summary>
    Shared Function SendEmailWS(ByVal address As String, ByVal subject As String, ByVal body As String) As Boolean
        Dim ws As New sollaVik.MI
        crmDBA.Proxy.SetWebService(ws)
        Dim res As String

        Try
            res = ws.SendEmail("<EMAIL_SERVICE_KEY>", address, subject, body)
            SendEmailWS = (res = "Success")
            If res <> "Success" Then
                crmDBA.DataAccess.MsgBox("Error sending notification to " & address & ", " & res, MsgBoxStyle.Information, "The Key")
            End If
        Catch ex As Exception
            crmDBA.DataAccess.MsgBox("Error sending notification to " & address, MsgBoxStyle.Information, "The Key")
        End Try

    End Function

    ''' <summary>
    ''' Same as the other overload, but reads the whole file into memory and sends it as an
    ''' attachment. Only the file name, without its folder, is passed to the service.
    ''' </summary>
    Shared Function SendEmailWS(ByVal address As String, ByVal subject As String, ByVal body As String, ByVal filename As String) As Boolean
        Dim ws As New sollaVik.MI
        crmDBA.Proxy.SetWebService(ws)
        Dim res As String
        Dim data() As Byte

        Try
            data = crmDBA.DataAccess.ReadFile(filename)
            res = ws.SendEmailWithAttach("<EMAIL_SERVICE_KEY>", address, subject, body, data, System.IO.Path.GetFileName(filename))
            SendEmailWS = (res = "Success")
            If res <> "Success" Then
                crmDBA.DataAccess.MsgBox("Error sending notification to " & address & ", " & res, MsgBoxStyle.Information, "The Key")
            End If
        Catch ex As Exception
            crmDBA.DataAccess.MsgBox("Error sending notification to " & address, MsgBoxStyle.Information, "The Key")
        End Try

    End Function

    ''' <summary>
    ''' Returns the first argument that is not Nothing and is not an empty nullable. Objects whose
    ''' late-bound HasValue call throws, meaning they have no such member, are returned as they are.
    ''' Example: (Nothing, empty Integer?, "a") returns "a". Returns Nothing when nothing qualifies
    ''' or no arguments are given.
    ''' </summary>
    Shared Function Coalesce(ByVal ParamArray Objects() As Object) As Object

        If Objects.Length > 0 Then
            For i As Integer = 0 To Objects.Length - 1
                If Not Objects(i) Is Nothing Then
                    Dim HasValue As Boolean

                    Try
                        ' Late-bound call. A nullable whose HasValue is False sets the flag and
                        ' falls through to the next argument.
                        If Objects(i).HasValue Then
                            Return Objects(i)
                        Else
                            HasValue = True
                        End If
                    Catch ex As Exception
                        HasValue = False
                    End Try

                    ' Reached with HasValue False only when the property lookup threw, so ordinary
                    ' non-nullable objects are returned here.
                    If Not HasValue Then
                        Return Objects(i)
                    End If
                End If
            Next
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes the client's unsaved changes to a local XML file, only when a client is loaded and
    ''' DBsettings.Method is "WS". Read-only clients are skipped.
    ''' </summary>
    Shared Sub LocalSave()
        If ClientData.DB.Client.Rows.Count > 0 And DBsettings.Method = "WS" Then

            If ClientData.DB.HasChanges And Not ClientData.ClientReadOnly Then
                ' Called before GetChanges, so that step runs on the changed rows before they are
                ' written out.
                ClientData.SetUIDgetHistory()
                ' GetChanges keeps only the changed rows. The file name is TempFilePath followed
                ' by the client reference and " T Unsaved Client Changes.xml".
                ClientData.DB.GetChanges.WriteXml(DBsettings.TempFilePath & ClientData.ClientRef & " T Unsaved Client Changes.xml")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Tells whether the item whose text exactly matches ItemText is checked. With Exclusively set,
    ''' it must also be the only checked item.
    ''' </summary>
    Shared Function CheckListItemIsChecked(ByRef chklbx As CheckedListBox, ByRef ItemText As String, Optional ByVal Exclusively As Boolean = False) As Boolean

        CheckListItemIsChecked = False
        Try

            ' FindStringExact returns -1 for unknown text, and GetItemChecked(-1) throws. The
            ' empty Catch turns that into False.
            CheckListItemIsChecked = chklbx.GetItemChecked(chklbx.FindStringExact(ItemText))

        Catch ex As Exception

        End Try

        If Exclusively Then
            ' Example: item checked alongside one other checked item gives False when Exclusively
            ' is True.
            CheckListItemIsChecked = CheckListItemIsChecked And chklbx.CheckedItems.Count = 1
        End If

    End Function

    ''' <summary>
    ''' Replaces the checked state of the list with the items named in a comma-separated string.
    ''' Names that match no item are ignored.
    ''' </summary>
    Shared Sub SetCheckList(ByRef chklbx As CheckedListBox, ByVal CommaSeparatedItemText As String)
        Dim vals() As String

        Dim pos As Integer
        Dim item As String

        ' Example: "Car, Home" splits into "Car" and " Home". Each part is trimmed before the
        ' lookup below.
        vals = CommaSeparatedItemText.Split(CType(",", Char))
        ' ClearSelected removes only the highlight, so the checks are cleared separately below.
        chklbx.ClearSelected()

        If chklbx.CheckedIndices.Count > 0 Then
            For Each pos In chklbx.CheckedIndices
                chklbx.SetItemChecked(pos, False)
            Next
        End If

        For Each item In vals
            pos = chklbx.FindStringExact(item.Trim)
            If pos >= 0 Then
                chklbx.SetItemChecked(pos, True)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Builds a comma-plus-space list of the checked item texts, optionally cut to max characters.
    ''' A max of zero or less means no limit.
    ''' </summary>
    Public Shared Function GetCheckList(ByRef CHKcontrol As CheckedListBox, Optional ByVal max As Integer = 0) As String
        Dim str As String = ""

        For i As Integer = 0 To CHKcontrol.Items.Count - 1
            If CHKcontrol.GetItemChecked(i) Then
                str &= CHKcontrol.Items(i) & ", "
            End If
        Next

        If str.Length > 0 Then
            ' Drops the trailing ", ". Checked items "A" and "B" give "A, B".
            str = str.Substring(0, str.Length - 2)
        End If

        ' The cut can end in the middle of an item. "A, B" with max 3 gives "A, ".
        If max > 0 And str.Length > max Then
            str = str.Substring(0, max)
        End If

        GetCheckList = str
    End Function
    ''' <summary>
    ''' Returns DBsettings.TempFilePath and creates the folder when it is missing. If creation
    ''' fails, the error is shown but the path is still returned.
    ''' </summary>
    Shared Function GetTempPath() As String

        If Not System.IO.Directory.Exists(DBsettings.TempFilePath) Then
            'Setup temp path
            Try
                IO.Directory.CreateDirectory(DBsettings.TempFilePath)
            Catch ex As Exception
                crmDBA.DataAccess.ShowError(ex, "Error in creating TempPath " & DBsettings.TempFilePath)
            End Try

        End If
        Return crm.GlobalApp.DBsettings.TempFilePath

    End Function

    ''' <summary>
    ''' Upper-cases the first letter found among the first ten characters and leaves all other
    ''' characters unchanged. Example: "12 main st" becomes "12 Main st". If no letter appears
    ''' within ten characters, the text is returned unchanged.
    ''' </summary>
    Shared Function SentenceCase(ByVal txt As String) As String
        Dim i As Integer


        Dim c As String

        i = 1
        Do
            ' Mid past the end of the string returns "", which is not a letter, so short strings
            ' simply run until the ten-character limit.
            c = Mid(txt, i, 1)
            If c Like "[a-zA-Z]" Then
                Mid$(txt, i, 1) = UCase(c)
                Exit Do
            End If
            i = i + 1
            If i > 10 Then
                Exit Do
            End If
        Loop

        Return txt
    End Function

    ''' <summary>
    ''' Checks UK-style postcodes, such as "SW1A 1AA", "M1 1AA", "BFPO 123" or "GIR 0AA". Failure
    ''' shows a message unless showMessage is False.
    ''' </summary>
    Shared Function ValidatePostcode(ByVal value As String, Optional ByVal showMessage As Boolean = True) As Boolean
        Dim MyRegExp As System.Text.RegularExpressions.Regex
        Dim Matches As System.Text.RegularExpressions.Match


        ' The outward part must be followed by whitespace and then a digit and two letters.
        ' Letters must be upper case, because no ignore-case option is set.
        MyRegExp = New System.Text.RegularExpressions.Regex("((([A-Z]{2}[0-9]{1,2})|([A-Z]{1,2}[0-9][A-Z])|([A-Z][0-9]{1,2}))\s([0-9][A-Z]{2})|(BFPO\s\d{1,4})|(GIR\s0AA))")

        ' Match searches the whole value, so text around a valid postcode does not cause a
        ' rejection.
        Matches = MyRegExp.Match(value)

        If Not Matches.Success Then
            If showMessage Then
                crmDBA.DataAccess.MsgBox("Post code is not in valid format", MsgBoxStyle.Information, "The Key")
            End If
            Return False
        End If

        Return True


    End Function

    ''' <summary>
    ''' Shows the contact dialog for an existing contact, or for a new one when ContactRef is empty.
    ''' On OK it saves the contact and links it to the current client. Returns whether the dialog
    ''' changed any contact data. Any failure returns False.
    ''' </summary>
    Shared Function OpenContact(ByVal ContactRef As String, ByVal contactType As String, Optional ByVal CanEdit As Boolean = True) As Boolean

        Dim DetailCtrl As New ContactDetail
        Dim contact As crmDBA.ContactData.ContactsRow = Nothing
        DetailCtrl.ContactType = contactType

        If ContactRef.Length > 0 Then
            'This is an existing contact, so load it from the WS
            If Contacts.LoadContact(ContactRef) Then
                ' A successful load can still return no row, for example when the contact was
                ' deleted.
                contact = Contacts.ContactDataSet.Contacts.FindByContactRef(ContactRef)
                'Contact Reference not found
                If IsNothing(contact) Then
                    crmDBA.DataAccess.LogError("Contact information not found, the contact record may have been deleted")
                    Return False
                End If

                DetailCtrl.ContactType = contactType
                DetailCtrl.CanEdit = CanEdit
                DetailCtrl.LoadData(contact)
            Else
                crmDBA.DataAccess.LogError(Contacts.UserErrorMessage)
                AddMIerror(Contacts.SystemErrorMessage)
                Return False
            End If
            

        Else
            ' New contacts at AR network firms are fixed to the current user's branch.
            If User.UserSettings.GetFirmFSAtype = SystemInfo.UserSettings.eFirmFSAtype.ARnetwork Then
                DetailCtrl.Branch.Text = CurrentUser.Branch
                DetailCtrl.Branch.Enabled = False
            End If

            ' New contacts start with the status "Active".
            DetailCtrl.cboStatus.Text = "Active"

        End If

        If DetailCtrl.ShowDialog = DialogResult.OK Then

            If ContactRef.Length = 0 Then
                'If New contact, then create new
                contact = Contacts.CreateContact(contactType)
                ' Creation failure is logged and reported, and False is returned before any data
                ' is written.
                If contact Is Nothing Then
                    crmDBA.DataAccess.LogError(Contacts.UserErrorMessage)
                    AddMIerror(Contacts.SystemErrorMessage)
                    Return False
                End If
            End If

            ' The dialog fields are copied into the row before Save, so DataHasChanged reflects
            ' the edit.
            DetailCtrl.SaveData(contact)

            ' The return value is taken before Save, which may clear the change state.
            OpenContact = Contacts.DataHasChanged

            If Contacts.Save() Then
                If Not IsNothing(ClientData) Then
                    ' Links the saved contact to the loaded client, but only if a client object
                    ' exists.
                    ClientData.addContactP(ClientData.DB, contact.ContactRef)
                End If
            Else
                crmDBA.DataAccess.LogError(Contacts.UserErrorMessage)
                AddMIerror(Contacts.SystemErrorMessage)
            End If
        End If

        DetailCtrl = Nothing

    End Function

    ''' <summary>
    ''' Builds a password from digits, capital letters and small letters. Each character's type is
    ''' chosen at random, so a password may lack one of the three types. A length of 0 picks a
    ''' random length.
    ''' </summary>
    Shared Function RandomPassword(ByVal length As Integer) As String
        Dim Result As String
        Dim typ As Integer

        Result = String.Empty

        If length = 0 Then
            ' SecureRandom(20) yields 0 to 19, so the length is 6 to 25.
            length = SecureRandom(20) + 6
        End If

        For i As Integer = 1 To length
            ' typ is 1, 2 or 3, and each value is chosen with the same chance.
            typ = SecureRandom(3) + 1
            Select Case typ
                Case 1 : Result = Result + Chr(SecureRandom(10) + 48) 'Numbers 48-57
                Case 2 : Result = Result + Chr(SecureRandom(26) + 65) 'Capitals 65 - 90
                Case 3 : Result = Result + Chr(SecureRandom(26) + 97) 'Lower case 97 - 122
            End Select
        Next
        Return Result
    End Function

    ''' <summary>
    ''' Returns a value from 0 to maxValue - 1, from four random bytes read as an unsigned integer.
    ''' maxValue must be positive: zero raises a divide-by-zero error.
    ''' </summary>
    Private Shared Function SecureRandom(ByVal maxValue As Integer) As Integer
        Dim bytes(3) As Byte
        _Random.GetBytes(bytes)
        Return CInt(BitConverter.ToUInt32(bytes, 0) Mod CUInt(maxValue))
    End Function

    ''' <summary>
    ''' Appends a timestamped line to Activity.txt in the temp folder. Any file error is swallowed,
    ''' so logging never interrupts the caller.
    ''' </summary>
    Shared Sub LogAction(ByVal text As String)

        Try
            Dim fileName As String

            ' Plain concatenation relies on TempFilePath ending with a folder separator, as the
            ' other temp paths in this class also do.
            fileName = GetTempPath() & "Activity.txt"

            ' On first use, an Activity.txt shipped beside the program is copied in as the
            ' starting log.
            If Not File.Exists(fileName) And IO.File.Exists(Application.StartupPath & "\Activity.txt") Then
                File.Copy(Application.StartupPath & "\Activity.txt", fileName)
            End If


            ' Append mode creates the file if it does not exist yet.
            Dim fs As New FileStream(fileName, FileMode.Append)
            Dim sw As New StreamWriter(fs)

            sw.WriteLine(Now() & ", " & text)
            sw.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' One entry in the recent-clients list: the client reference and the display name saved with
    ''' it.
    ''' </summary>
    Private Class AccessedClient
        Public ClientRef, Salutation As String
        Public Sub New()

        End Sub
        Public Sub New(ByVal clientRef As String, ByVal salutation As String)
            Me.ClientRef = clientRef
            Me.Salutation = salutation
        End Sub

        Public Function IsEmpty() As Boolean
            Return ClientRef.Length = 0
        End Function

    End Class
    ''' <summary>
    ''' Keeps the five most recently opened clients per user in the registry settings, with the
    ''' newest first. Slots r1 to r5 hold the references and c1 to c5 the names.
    ''' </summary>
    Shared Sub UpdateLastAccessedClient(ByVal clientRef As String, ByVal salutation As String)
        Dim list As New List(Of AccessedClient)
        ' The section name includes the user reference, so each user has a separate list.
        Dim app_name As String = "LastClients" & CurrentUser.UserRef
        Dim found As AccessedClient
        Dim pos As Integer

        ' Missing registry values read as "", so the list always has exactly five entries.
        For i As Integer = 1 To 5
            list.Add(New AccessedClient(GetSetting("thekey", app_name, "r" & i), GetSetting("thekey", app_name, "c" & i)))
        Next

        found = Nothing
        For Each l As AccessedClient In list
            ' References are compared without regard to case.
            If String.Compare(l.ClientRef, clientRef, True) = 0 Then
                found = l
                Exit For
            End If
        Next
        ' For a client already in the list, the stored name is kept and the salutation argument is
        ' not used.
        If found Is Nothing Then
            found = New AccessedClient(clientRef, salutation)
        End If
        ' IndexOf gives 0 when already first, a positive index when lower down, or -1 for a new
        ' entry.
        pos = list.IndexOf(found)

        ' Example: list A,B,C,D,E and opening C gives C,A,B,D,E.
        If pos > 0 Then 'its in list but not at top
            list.Remove(found)
            list.Insert(0, found)
        ElseIf pos < 0 Then 'its not in list
            ' A new client pushes out the fifth entry: opening F with A,B,C,D,E gives F,A,B,C,D.
            list.RemoveAt(4)
            list.Insert(0, found)
        End If

        'Save
        pos = 1
        ' All five slots are rewritten each time, in the new order.
        For Each l As AccessedClient In list
            SaveSetting("thekey", app_name, "r" & pos, l.ClientRef)
            SaveSetting("thekey", app_name, "c" & pos, l.Salutation)

            pos += 1
        Next

    End Sub


    ''' <summary>
    ''' Opens a client after saving the current one. A wait window stays up throughout. Returns True
    ''' only when the load succeeds and no access rule denies it. A client that loads can still end
    ''' up read-only because of the read-only access flag, the sync lock, or a secondary instance.
    ''' </summary>
    Shared Function LoadClient(ByVal ClientRef As String) As Boolean
        Dim showingWait As SaveLoad = New SaveLoad("Loading", True)

        showingWait.Show()
        showingWait.Refresh()

        ' If the current client fails to save, no load is attempted and False is returned.
        If SaveClient() Then

            'Load client
            If ClientData.Load(ClientRef, LastError) Then
                ' Load can succeed and still return no client row.
                If ClientData.DB.Client.Rows.Count = 0 Then
                    crmDBA.DataAccess.LogError("Load client failed, Client not found")
                    LoadClient = False
                Else
                    Dim accessDenied As Boolean = False

                    'Branch record access
                    If User.UserSettings.GetFirmFSAtype = SystemInfo.UserSettings.eFirmFSAtype.ARnetwork Then
                        ' Branch-restricted users may open only clients whose advisor works in
                        ' their own branch. Clients whose advisor is not in the user table pass
                        ' this check.
                        If CurrentUser.View_BranchWorkOnly Then
                            Dim advisorUser As UsersRow = User.db.Users.FindByUserRef(ClientData.DB.Client(0).Advisor)
                            If Not IsNothing(advisorUser) Then
                                If advisorUser.Branch <> CurrentUser.Branch Then
                                    crmDBA.DataAccess.MsgBox("Sorry you do not have access to this client.", MsgBoxStyle.Information, "The Key")
                                    ' The denied client is saved at once with its lock released,
                                    ' so it is not left held by this user.
                                    ClientData.Save(True, , True)
                                    accessDenied = True
                                End If
                            End If
                        End If

                        ' Advisors limited to their own work are denied clients assigned to
                        ' another advisor. Clients with no advisor are allowed.
                        If Not accessDenied AndAlso (CurrentUser.View_OwnWorkOnly And CurrentUser.Advisor) Then
                            If (ClientData.DB.Client(0).Advisor.Length > 0) AndAlso ClientData.DB.Client(0).Advisor <> CurrentUser.UserRef Then
                                crmDBA.DataAccess.MsgBox("Sorry you do not have access to this client, this client is assigned to another advisor.", MsgBoxStyle.Information, "The Key")
                                ClientData.Save(True, , True)
                                accessDenied = True
                            End If
                        End If
                    End If

                    If accessDenied Then
                        LoadClient = False
                    Else

                        ' Logged only after access has been granted.
                        LogAction("Load client " & ClientRef & ", " & ClientData.DB.Client(0).Salutation)

                        'Build clients name and update it to history as last accessed
                        Dim sb As New Text.StringBuilder
                        ' Builds the display name from title, first name and surname, skipping
                        ' empty parts. Example: "Mr", "", "Smith" gives "Mr Smith".
                        If ClientData.DB.Client(0).Title_1.Length > 0 Then
                            sb.Append(ClientData.DB.Client(0).Title_1)
                        End If
                        If ClientData.DB.Client(0).FirstName_1.Length > 0 Then
                            If sb.Length > 0 Then sb.Append(" ")
                            sb.Append(ClientData.DB.Client(0).FirstName_1)
                        End If
                        If ClientData.DB.Client(0).Surname_1.Length > 0 Then
                            If sb.Length > 0 Then sb.Append(" ")
                            sb.Append(ClientData.DB.Client(0).Surname_1)
                        End If

                        UpdateLastAccessedClient(ClientRef, sb.ToString)

                        LoadClient = True

                        ' The load itself may already have marked the client read-only; this only
                        ' tells the user why.
                        If ClientData.ClientReadOnly Then
                            crmDBA.DataAccess.LogError(ClientData.m_LastErrorUserMessage & vbCrLf & "Client information will be read only")
                        End If


                        ' A null flag on the user counts as no restriction.
                        If Not CurrentUser.IsReadOnly_Access_To_Client_DataNull AndAlso CurrentUser.ReadOnly_Access_To_Client_Data Then
                            ClientData.ClientReadOnly = True
                        End If

                        ' Sync locking: online users get read-only access to a client locked for
                        ' offline work, and offline users get read-only access to a client that is
                        ' not locked for them.
                        If SyncAvailable Then
                            Dim IsReadOnly As Boolean
                            Dim _ErrorMessage, Msg As String
                            Dim Locked As Boolean

                            IsReadOnly = False
                            _ErrorMessage = ""
                            Locked = ClientData.DB.Client(0).LockedOffline

                            If Not WorkingOffline And Locked Then
                                IsReadOnly = True
                                _ErrorMessage = "User {0} is currently working on this client offline, this client will be read only."
                            End If

                            If WorkingOffline And Not Locked Then
                                IsReadOnly = True
                                _ErrorMessage = "Client information will be read-only"
                            End If

                            If IsReadOnly Then
                                Msg = String.Empty

                                Try
                                    ' Looks up the name of the user holding the lock, for the {0}
                                    ' placeholder in the message.
                                    Msg = User.db.Users.FindByUserRef(ClientData.DB.Client(0).LockedBy).User_Name
                                Catch ex As Exception
                                    ' Used when the lock holder is missing or cannot be looked up.
                                    Msg = "Unkown"
                                End Try

                                crmDBA.DataAccess.LogError(String.Format(_ErrorMessage, Msg))

                                ClientData.ClientReadOnly = True
                            End If


                        End If


                        ' A second running instance never writes client data.
                        If SecondaryInstance Then
                            crmDBA.DataAccess.LogError("Client information will be read-only")
                            ClientData.ClientReadOnly = True

                        End If

                    End If
                End If


            Else
                ' Lock conflicts, recognised by the "Client locked by " text, are only logged.
                ' Other load errors are also reported through AddMIerror.
                crmDBA.DataAccess.LogError("Load client failed." & vbCrLf & LastError)
                If ClientData.m_lastError.IndexOf("Client locked by ") = -1 Then
                    AddMIerror("Client Load Error " & ClientData.m_lastError)
                End If
                LoadClient = False
            End If

            If LoadClient = True Then
                ' Ocean version only. Fact-find review dates older than 90 days are cleared and
                ' the user is warned.
                If User.UserSettings.GetCDversion = SystemInfo.UserSettings.eCDversion.Ocean Then
                    'remove the date from the screen if the fact find review date is older than 90 days
                    Dim dateRemind As Boolean = False

                    If ClientData.FactFindReviewed.HasValue Then
                        ' Example: a review made 100 days ago is older than now minus 90 days, so
                        ' it is blanked. One made 30 days ago is kept.
                        If ClientData.FactFindReviewed < DateTime.Now.Subtract(New TimeSpan(90, 0, 0, 0)) Then
                            ClientData.FactFindReviewed = Nothing 'blank the date
                            dateRemind = True
                        End If

                        If dateRemind Then
                            MessageBox.Show("Warning: It is 90 days or more since this Client’s Fact Find was last amended." & vbCrLf & vbCrLf & "Please review all details with the customer before taking any action.", _
                                "Review Fact Find", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    End If

                End If

            End If


        Else
            LoadClient = False
        End If
        ' The wait window is closed on every path, including failed saves and denied access.
        showingWait.Close()
        showingWait = Nothing

    End Function


    ''' <summary>
    ''' Saves the shared client and returns True when nothing is loaded. For read-only clients,
    ''' changes are dropped first. After the save, the read-only state is applied again from the
    ''' previous flag, the user's restriction and the secondary-instance rule.
    ''' </summary>
    Shared Function SaveClient(Optional ByVal ReleaseLock As Boolean = False) As Boolean
        Dim [readOnly] As Boolean
        Dim showingWait As SaveLoad


        If ClientData.DB.Client.Rows.Count = 0 Then
            Return True
        End If


        ' A newly added client row is still saved even if marked read-only, so that new records
        ' are not lost.
        If ClientData.ClientReadOnly And Not ClientData.DB.Client(0).RowState = DataRowState.Added Then
            'reject any changes

            For Each table As DataTable In ClientData.DB.Tables
                Select Case table.TableName.ToLower
                    ' Document rows are exempt from rejection, because documents may be opened in
                    ' the background as read-only while their changes are applied on closing the
                    ' Word view.
                    Case ClientData.DB.Documents.TableName.ToLower
                        'Dont do anything for Docments as some documents are opened in the background as readonly, changes are made to documents when the word view is closed
                    Case Else
                        table.RejectChanges()
                End Select

            Next

        End If

        showingWait = New SaveLoad("Saving", True)
        showingWait.Show()
        showingWait.Refresh()

        If WorkingOffline Then
            If ClientData.DB.HasChanges Then 'Data changed offline
                ' The flag is persisted and is only ever set here, never cleared.
                HasMadeChangesOffline = True
            End If
        End If

        LogAction("Save client " & ClientData.ClientRef)
        ' The read-only flag is captured before Save, so it can be restored whatever Save leaves
        ' behind.
        [readOnly] = ClientData.ClientReadOnly

        ' The first argument tells Save whether to release the client's lock.
        If ClientData.Save(ReleaseLock,, True) Then
            SaveClient = True
        Else
            crmDBA.DataAccess.LogError("Error saving client, some information may not be saved")
            AddMIerror("Client Save Error " & ClientData.m_lastError)
            SaveClient = False
        End If

        If [readOnly] Then : ClientData.ClientReadOnly = True : End If

        'Branch record access
        If Not CurrentUser.IsReadOnly_Access_To_Client_DataNull AndAlso CurrentUser.ReadOnly_Access_To_Client_Data Then
            ClientData.ClientReadOnly = True
        End If

        If SecondaryInstance Then
            ClientData.ClientReadOnly = True
        End If


        showingWait.Close()
        showingWait = Nothing

    End Function

    ''' <summary>
    ''' Saves the system and setup data. On success the client object gets the refreshed user
    ''' dataset, so client work sees the new setup.
    ''' </summary>
    Shared Function SaveSystemData() As Boolean

        If User.Save Then
            ClientData.UserDataDS = User.db

            Return True
        Else
            crmDBA.DataAccess.LogError("Setup Changes were not saved")
            AddMIerror("System data Save Error " & User.m_lastError)
            Return False
        End If

    End Function

    ''' <summary>
    ''' Reads the stored provider number, where "0" is the default, and returns it as the provider
    ''' enum. Non-numeric text makes CInt throw.
    ''' </summary>
    Shared Function GetSMSProvider() As crmLinks.SMSProvider

        Return CInt(User.GetValue("SMS_Provider", "0"))

    End Function

    ''' <summary>
    ''' Sends an SMS with the stored provider credentials. It falls back to the client's first
    ''' mobile number when number is empty, and shows a message box with the outcome. Returns False
    ''' when no number is found or the send fails.
    ''' </summary>
    Shared Function SendTextMessage(ByVal number As String, ByVal message As String) As Boolean
        Dim sendSMS As New crmLinks.SendSMS()

        sendSMS.SetProvider = GetSMSProvider()
        ' Uses the first holder's name. This assumes a client is loaded with at least one holder.
        sendSMS.Client_Name = ClientData.GetHolders(False)(0)

        If number = "" Then
            number = ClientData.DB.Client(0).Mobile_Tel_No_1
        End If

        If number = "" Then
            crmDBA.DataAccess.MsgBox("No mobile number entered for client", MsgBoxStyle.Information, "The Key")
            Exit Function
        End If

        sendSMS.CDSUserName = GlobalApp.CurrentUser.User_Name
        sendSMS.UserName = User.GetValue("SMS_username", "")
        sendSMS.Password = User.GetValue("SMS_password", "")
        sendSMS.Originator = User.GetValue("SMS_Originator", "")


        ' The failure message includes the reason reported by the SMS sender.
        If sendSMS.Send(number, message) Then
            crmDBA.DataAccess.MsgBox("Message Sent", MsgBoxStyle.Information, "The Key")
            Return True
        Else
            crmDBA.DataAccess.MsgBox("Failed to Send, " & sendSMS.FailureReason, MsgBoxStyle.Information, "The Key")
        End If

    End Function

    ''' <summary>
    ''' Copies a product row into the summary control. Null dates and payment leave their fields as
    ''' they are.
    ''' </summary>
    Shared Sub LoadProductSummary(ByRef ProductRec As crmDBA.ClientDataSet.ClientProductsRow, ByRef Control As ProductSummary)
        If Not ProductRec.IsApplication_DateNull Then
            Control.AppDate.Text = ProductRec.Application_Date
            ' In the SELNOVAN version, an application date that is already set cannot be edited.
            If User.UserSettings.GetCDversion = SystemInfo.UserSettings.eCDversion.SELNOVAN Then Control.AppDate.Enabled = False
        End If
        ' When the setting is exactly "True", advisors cannot edit the application date.
        If User.GetValue("AdminCanOnlySetAppDate", "") = "True" And CurrentUser.Advisor Then Control.AppDate.Enabled = False
        If Not ProductRec.IsEffective_DateNull Then Control.Effective.Text = ProductRec.Effective_Date
        If Not ProductRec.IsEndDateNull Then Control.EndDate.Text = ProductRec.EndDate
        If Not ProductRec.IsPaymentNull Then Control.Premium.Text = ProductRec.Payment
        Control.Freq.Text = ProductRec.Payment_Feq
        Control.Descption.Text = ProductRec.Description
        Control.ContractNo.Text = ProductRec.Contract_Number

        ' Existing bindings are cleared first, because adding a second binding for the same
        ' property throws.
        Control.ProviderContact.DataBindings.Clear()
        Control.ProviderContact.DataBindings.Add(New Binding("ContactRef", ProductRec, "ProviderRef"))

        Control.ProviderContact.ProductID = ProductRec.ID
        ' Replaces the raw letter set a few lines above with its full word, such as "M" becoming
        ' "Monthly".
        Control.Freq.Text = GetFrequencyStringFromLetter(ProductRec.Payment_Feq)

        If Not ProductRec.IsNotTakenUpDateNull Then Control.InsuranceNotTakenUpDateLookup.Text = ProductRec.NotTakenUpDate

        ' Only in this mode is the country-of-advice list filled and selected from the matching
        ' insurance row.
        If User.UserSettings.isSesame Then
            LoadCAGI(Control)

            Dim Insurance As ClientDataSet.InsuranceDetailsRow = ClientData.DB.InsuranceDetails.FindByClientRefID(ProductRec.ClientRef, ProductRec.ID)
            If Not Insurance Is Nothing Then
                ' FindStringExact gives -1 for an unknown country, which leaves nothing selected.
                Control.ComboBoxCountyAdviseGivenIn.SelectedIndex = Control.ComboBoxCountyAdviseGivenIn.FindStringExact(Insurance.Country_Advice_Given_In)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills the country-of-advice combo from the "CAGI" list group. An empty group leaves the
    ''' combo's current source as it is. The label text comes from settings, with "Passport" as the
    ''' default.
    ''' </summary>
    Private Shared Sub LoadCAGI(ByRef Control As ProductSummary)
        Dim listRows() As UserData.ListsRow
        listRows = User.GetListRowsByGroupName("CAGI")
        If listRows.Length > 0 Then
            Control.ComboBoxCountyAdviseGivenIn.DataSource = listRows
        End If
        Control.LabelCountyAdviseGivenIn.Text = User.GetValue("CAGI_Label", "Passport")
    End Sub

    ''' <summary>
    ''' Writes the summary control back into the product row, the reverse of LoadProductSummary.
    ''' </summary>
    Shared Sub SaveProductSummary(ByRef ProductRec As crmDBA.ClientDataSet.ClientProductsRow, ByRef Control As ProductSummary)

        Dim Insurance As ClientDataSet.InsuranceDetailsRow
        DataAccess.updateDate(ProductRec, "Application_Date", Control.AppDate.Text)
        DataAccess.updateDate(ProductRec, "Effective_Date", Control.Effective.Text)
        DataAccess.updateDate(ProductRec, "EndDate", Control.EndDate.Text)
        DataAccess.updateNumeric(ProductRec, "Payment", Control.Premium.Text)
        ' An empty frequency selects item 1 first, so the first-letter cut below never runs on an
        ' empty string.
        If Control.Freq.Text = "" Then Control.Freq.SelectedIndex = 1

        ' Only the first letter is stored: "Quarterly" is saved as "Q", and
        ' GetFrequencyStringFromLetter turns it back into the word.
        DataAccess.updateString(ProductRec, "Payment_Feq", Control.Freq.Text.Substring(0, 1))

        DataAccess.updateString(ProductRec, "Description", Control.Descption.Text)
        DataAccess.updateString(ProductRec, "Contract_Number", Control.ContractNo.Text)
        DataAccess.updateDate(ProductRec, "NotTakenUpDate", Control.InsuranceNotTakenUpDateLookup.Text)

        If User.UserSettings.isSesame Then

            ' The insurance row is updated only when one exists for this client and product.
            Insurance = ClientData.DB.InsuranceDetails.FindByClientRefID(ProductRec.ClientRef, ProductRec.ID)
            If Not Insurance Is Nothing Then
                DataAccess.updateString(Insurance, "Country_Advice_Given_In", Control.ComboBoxCountyAdviseGivenIn.Text)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Turns a stored frequency letter into its word. Unknown letters give "".
    ''' </summary>
    Shared Function GetFrequencyStringFromLetter(ByVal letter As String) As String
        Select Case letter
            Case "M"
                Return "Monthly"
            Case "W" : Return "Weekly"
            Case "Q" : Return "Quarterly"
            Case "A" : Return "Annually"
            Case "S" : Return "Single Payment"
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Lets any part of the program request a product window without holding a reference to the
    ''' form that shows it.
    ''' </summary>
    Shared Sub OpenProductWindow(ByVal id As String)
        RaiseEvent OpenProductWindowEvent(id)
    End Sub

    ''' <summary>
    ''' Raises the integration event only when the smoker questions required by the request have
    ''' answers.
    ''' </summary>
    Shared Sub ExecuteIntegration(ByRef Client As crmDBA.Client, ByRef ClientInfo As ClientInformation, ByVal Type As eIntegrationType)

        If ValidateIntegration(Client, ClientInfo, Type) Then
            RaiseEvent ExecuteIntegrationEvent(Client, ClientInfo, Type)
        End If

    End Sub

    ''' <summary>
    ''' Whether one holder's smoker answer is missing, together with the holder it belongs to, so
    ''' the prompt can name that applicant.
    ''' </summary>
    Public Structure SmokerInfo
        Dim IsNull As Boolean
        Dim Holder As eClientInfoHolderInfo

        Public Function IsRequiredMessage() As String

            ' The holder's enum name in lower case goes into the text. First gives "...for the
            ' first applicant."
            Return String.Format("Please fill in the smoker question for the {0} applicant.", Holder.ToString.ToLower)

        End Function

        Public Sub New(ByVal isnull As Boolean, ByVal holder As eClientInfoHolderInfo)
            Me.IsNull = isnull
            Me.Holder = holder
        End Sub

        Public Function isValid() As Boolean
            If IsNull Then Return False
            Return True
        End Function

    End Structure

    ''' <summary>
    ''' Checks the smoker answers needed for the request's holder: the first, the second, or both.
    ''' It shows a message for the first missing answer and returns False. Any other holder value
    ''' passes.
    ''' </summary>
    Shared Function ValidateIntegration(ByRef Client As crmDBA.Client, ByRef ClientInfo As ClientInformation, ByVal Type As eIntegrationType) As Boolean
        Dim which As eClientInfoHolderInfo = ClientInfo.InsuranceRequest.Holder
        Dim smoker1, smoker2, smoker1both, smoker2both As SmokerInfo

        With Client.DB.Client(0)

            Select Case which
                Case eClientInfoHolderInfo.First
                    smoker1 = New SmokerInfo(.IsSmoker_1Null, which)


                    If Not smoker1.isValid Then
                        crmDBA.DataAccess.MsgBox(smoker1.IsRequiredMessage, MsgBoxStyle.Information, "The Key")
                        Return False
                    End If
                Case eClientInfoHolderInfo.Second
                    smoker2 = New SmokerInfo(.IsSmoker_2Null, which)


                    If Not smoker2.isValid Then
                        crmDBA.DataAccess.MsgBox(smoker2.IsRequiredMessage, MsgBoxStyle.Information, "The Key")
                        Return False
                    End If
                Case eClientInfoHolderInfo.Both

                    smoker1both = New SmokerInfo(.IsSmoker_1Null, eClientInfoHolderInfo.First)
                    smoker2both = New SmokerInfo(.IsSmoker_2Null, eClientInfoHolderInfo.Second)

                    ' When both answers are missing, one combined message is shown instead of two
                    ' separate ones.
                    If Not smoker1both.isValid AndAlso Not smoker2both.isValid Then
                        crmDBA.DataAccess.MsgBox("Please fill in the smoker question for both the first and the second applicants.", MsgBoxStyle.Information, "The Key")
                        Return False
                    End If

                    If Not smoker1both.isValid Then
                        crmDBA.DataAccess.MsgBox(smoker1both.IsRequiredMessage, MsgBoxStyle.Information, "The Key")
                        Return False
                    End If

                    If Not smoker2both.isValid Then
                        crmDBA.DataAccess.MsgBox(smoker2both.IsRequiredMessage, MsgBoxStyle.Information, "The Key")
                        Return False
                    End If

            End Select
        End With

        Return True

    End Function

    ''' <summary>
    ''' Returns the occupation code whose text exactly matches occupation, using the first table of
    ''' the occupations dataset. Returns "" when no table is loaded or nothing matches. With several
    ''' matches, the first one wins.
    ''' </summary>
    Shared Function GetOrigoOccCode(ByVal occupation As String) As String
        If _OccupationsDataset.Tables.Count = 0 Then
            Return ""
        End If
        If _OccupationsDataset.Tables(0).Rows Is Nothing Then
            Return ""
        End If

        Dim foundRows() As Data.DataRow
        ' The occupation text goes through dbS before it is placed into the Select filter
        ' expression.
        foundRows = _OccupationsDataset.Tables(0).Select("OccupationText = " & crmDBA.DataAccess.dbS(occupation))

        If foundRows.Length = 0 Then
            Return ""
        Else
            Return CStr(foundRows(0)("OccupationCode"))
        End If
    End Function

    ''' <summary>
    ''' Same lookup as GetOrigoOccCode, but returns the class. A DBNull class also gives "".
    ''' </summary>
    Shared Function GetOrigoOccClass(ByVal occupation As String) As String

        If _OccupationsDataset.Tables.Count = 0 Then
            Return ""
        End If
        If _OccupationsDataset.Tables(0).Rows Is Nothing Then
            Return ""
        End If

        Dim foundRows() As Data.DataRow
        foundRows = _OccupationsDataset.Tables(0).Select("OccupationText = " & crmDBA.DataAccess.dbS(occupation))

        If foundRows.Length = 0 Then
            Return ""
        End If

        If IsDBNull(foundRows(0)("OccupationClass")) Then
            Return ""
        Else
            Return CStr(foundRows(0)("OccupationClass"))
        End If
    End Function

    ''' <summary>
    ''' Lets the user pick the program version from the version enum's names, with the stored value
    ''' preselected. It stores the chosen numeric value and raises KeyVersionChanged. Choosing
    ''' "Other" or cancelling changes nothing.
    ''' </summary>
    Shared Sub ShowVersions()
        If Not User Is Nothing Then
            Dim aNames As String() = [Enum].GetNames(GetType(SystemInfo.UserSettings.eCDversion))
            Dim aValues As System.Array = [Enum].GetValues(GetType(SystemInfo.UserSettings.eCDversion))

            Dim frm As New crmLinks.FrmSelect(aNames, "Select Version")

            If User.GetValue("CDVersion", "") <> String.Empty Then
                ' The stored text must be numeric, or CInt throws.
                frm.ListBox.SelectedItem = CType(CInt(User.GetValue("CDVersion", "")), SystemInfo.UserSettings.eCDversion).ToString
            End If

            If frm.ShowDialog = DialogResult.OK Then
                If frm.SelectedItem <> "Other" Then
                    ' The chosen name's position in the names array indexes the matching value in
                    ' the values array. That value is then stored as a number string.
                    User.SetValue("CDVersion", Convert.ToInt32(aValues.GetValue(Array.LastIndexOf(aNames, frm.SelectedItem))).ToString)
                    RaiseEvent KeyVersionChanged()
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Defaults to True when the setting is empty. Otherwise the stored text must be "True" or
    ''' "False", or Convert.ToBoolean throws.
    ''' </summary>
    Shared Function ShowMandatoryIndicator() As Boolean

        ShowMandatoryIndicator = True

        Dim ShowMND As String = User.GetValue("MandatoryIndicator", "")

        If ShowMND <> String.Empty Then
            ShowMandatoryIndicator = Convert.ToBoolean(ShowMND)
        End If

    End Function

    ''' <summary>
    ''' Tells whether the given client number already has a previous address matching every part
    ''' given, compared by exact text. Both tables' view filters are cleared before returning, so
    ''' other views see the full data again.
    ''' </summary>
    Shared Function ClientPreviousAddressExists(ByVal Client As Integer, ByVal FlatNumber As String, ByVal HouseNumber As String, ByVal HouseName As String, ByVal Street As String, ByVal District As String, ByVal Town As String, ByVal County As String, ByVal Postcode As String) As Boolean
        ' First finds the address links of type Previous_Address for this client number.
        Dim RowFilter As String = String.Format("Client = {0} And Address_type = '{1}'", Client, AddressTypes.Previous_Address)

        Dim clientUID As String = String.Empty

        ' Filtering the shared DefaultView affects any control bound to that view until the filter
        ' is cleared below.
        ClientData.DB.ClientAddresses.DefaultView.RowFilter = RowFilter

        For Each row As DataRow In ClientData.DB.ClientAddresses.DefaultView.ToTable().Rows

            ' Each link's UID selects its detail row in the ClientAddress table, which holds the
            ' address fields.
            clientUID = row("ClientAddressUID").ToString()

            Dim _rowFilter As String
            Dim rowFields() As Object = {EscapeFilterValue(clientUID), EscapeFilterValue(FlatNumber), EscapeFilterValue(HouseNumber), EscapeFilterValue(HouseName), EscapeFilterValue(Street), EscapeFilterValue(District), EscapeFilterValue(Town), EscapeFilterValue(County), _
        EscapeFilterValue(Postcode)}

            ' Every field must match exactly. An empty argument only matches an empty stored
            ' value.
            _rowFilter = String.Format(" UID = '{0}' AND FlatNumber = '{1}'  And HouseNumber = '{2}' And HouseName = '{3}' And Street = '{4}' And District = '{5}' And Town = '{6}' And County = '{7}' And PostCode = '{8}' ", rowFields)

            ClientData.DB.ClientAddress.DefaultView.RowFilter = _rowFilter

            If ClientData.DB.ClientAddress.DefaultView.ToTable().Rows.Count > 0 Then
                ClientData.DB.ClientAddress.DefaultView.RowFilter = String.Empty
                ClientData.DB.ClientAddresses.DefaultView.RowFilter = String.Empty
                Return True
            End If

        Next

        ClientData.DB.ClientAddress.DefaultView.RowFilter = String.Empty
        ClientData.DB.ClientAddresses.DefaultView.RowFilter = String.Empty
        Return False

    End Function

    ''' <summary>
    ''' Doubles single quotes so that values can sit inside quoted filter literals. "St John's"
    ''' becomes "St John''s", and Nothing is passed back unchanged.
    ''' </summary>
    Private Shared Function EscapeFilterValue(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function


#Region "Income Expenditure Monitoring"

    ''' <summary>
    ''' Returns the configured threshold percentage for one income or expenditure type. The sign
    ''' gives the direction: positive means watch for increases, negative means watch for decreases.
    ''' Returns 0 when the type has no row.
    ''' </summary>
    Shared Function GetIncomeExpenditureMonitoringPercentage(ByVal eType As crmDBA.IncomeExpenditureTypes) As Double

        'Create variables
        Dim dPercentage As Double = 0.0
        Dim bAboveThreshold As Boolean
        Dim sRowFilter As String = String.Empty

        'Get the data
        Using tblIncomeExpenditureTypes As ClientDataSet.IncomeExpenditureTypesDataTable = ClientData.DB.IncomeExpenditureTypes

            'If no records, return zero
            If tblIncomeExpenditureTypes.Rows.Count = 0 Then Return dPercentage

            'Create filter
            sRowFilter = "TypeID = " & Convert.ToInt32(eType)

            'Apply filter
            tblIncomeExpenditureTypes.DefaultView.RowFilter = sRowFilter

            'If no records, return zero
            If tblIncomeExpenditureTypes.DefaultView.ToTable().Rows.Count = 0 Then
                tblIncomeExpenditureTypes.DefaultView.RowFilter = String.Empty
                Return dPercentage
            End If

            'get the row
            Dim _row As DataRow = tblIncomeExpenditureTypes.DefaultView.ToTable().Rows(0)

            'Get the values
            bAboveThreshold = CBool(_row("BelowThresholdIndicator"))
            ' Example: a row with 10 and the indicator False gives 10. The same row with the
            ' indicator True gives -10.
            dPercentage = CDbl(_row("ThresholdPercentage"))

            If bAboveThreshold Then
                dPercentage = -dPercentage
            End If

            'Remove filter
            tblIncomeExpenditureTypes.DefaultView.RowFilter = String.Empty

        End Using

        'return value
        Return dPercentage

    End Function

    ''' <summary>
    ''' Tells whether any monitoring row exists for this applicant and type.
    ''' </summary>
    Shared Function IncomeExpenditureRecordExists(ByVal eType As crmDBA.IncomeExpenditureTypes, ByVal eApplicant As crmDBA.Applicant) As Boolean

        'Create variables
        Dim bRecordExists As Boolean = False
        Dim sRowFilter As String = String.Empty

        'Get the data
        Using tblClientIncomeExpenditureMonitor As ClientDataSet.ClientIncomeExpenditureMonitorDataTable = ClientData.DB.ClientIncomeExpenditureMonitor

            'If no records, return false
            If tblClientIncomeExpenditureMonitor.Rows.Count = 0 Then Return bRecordExists

            'Create filter
            sRowFilter = "Client = " & Convert.ToInt32(eApplicant) & " AND TypeID = " & Convert.ToInt32(eType)

            'Apply filter
            tblClientIncomeExpenditureMonitor.DefaultView.RowFilter = sRowFilter

            'Check a record exists
            bRecordExists = (tblClientIncomeExpenditureMonitor.DefaultView.ToTable().Rows.Count > 0)

            'Remove filter
            tblClientIncomeExpenditureMonitor.DefaultView.RowFilter = String.Empty

        End Using

        'return value
        Return bRecordExists

    End Function

    ''' <summary>
    ''' Tells whether the newest monitoring row for this applicant and type, by CREATED_DATE, holds
    ''' exactly iNewValue. Returns False when no row exists.
    ''' </summary>
    Shared Function IncomeExpenditureRecordExists(ByVal eType As crmDBA.IncomeExpenditureTypes, ByVal eApplicant As crmDBA.Applicant, ByVal iNewValue As Integer) As Boolean

        'Create variables
        Dim bRecordExists As Boolean = False
        Dim sRowFilter As String = String.Empty

        'Get the data
        Using tblClientIncomeExpenditureMonitor As ClientDataSet.ClientIncomeExpenditureMonitorDataTable = ClientData.DB.ClientIncomeExpenditureMonitor

            'If no records, return false
            If tblClientIncomeExpenditureMonitor.Rows.Count = 0 Then Return bRecordExists

            'Create filter
            sRowFilter = "Client = " & Convert.ToInt32(eApplicant) & " AND TypeID = " & Convert.ToInt32(eType)

            'Apply filter
            tblClientIncomeExpenditureMonitor.DefaultView.RowFilter = sRowFilter

            'Sort Filter
            tblClientIncomeExpenditureMonitor.DefaultView.Sort = "CREATED_DATE DESC"

            'Check value matches
            If tblClientIncomeExpenditureMonitor.DefaultView.ToTable().Rows.Count > 0 Then
                ' Only the newest row is compared. Older rows with the same value do not count.
                bRecordExists = (iNewValue = tblClientIncomeExpenditureMonitor.DefaultView.ToTable().Rows(0).Item("TotalValue"))
            End If
            
            'Remove filter
            tblClientIncomeExpenditureMonitor.DefaultView.RowFilter = String.Empty
            'Remove sort
            tblClientIncomeExpenditureMonitor.DefaultView.Sort = String.Empty

        End Using

        'return value
        Return bRecordExists

    End Function


    ''' <summary>
    ''' Returns the oldest recorded value, by CREATED_DATE, for this applicant and type, or 0 when
    ''' none exists. It acts as the baseline for MonitorValue.
    ''' </summary>
    Shared Function GetOriginalIncomeExpenditureValue(ByVal eType As crmDBA.IncomeExpenditureTypes, ByVal eApplicant As crmDBA.Applicant) As Integer

        'Create variables
        Dim iValue As Integer = 0
        Dim sRowFilter As String = String.Empty

        'Get the data
        Using tblClientIncomeExpenditureMonitor As ClientDataSet.ClientIncomeExpenditureMonitorDataTable = ClientData.DB.ClientIncomeExpenditureMonitor

            'Only when there are records
            If tblClientIncomeExpenditureMonitor.Rows.Count > 0 Then

                'Create filter
                sRowFilter = "Client = " & Convert.ToInt32(eApplicant) & " AND TypeID = " & Convert.ToInt32(eType)

                'Apply filter
                tblClientIncomeExpenditureMonitor.DefaultView.RowFilter = sRowFilter

                'Sort Filter
                tblClientIncomeExpenditureMonitor.DefaultView.Sort = "CREATED_DATE ASC"

                'Take the oldest value
                If tblClientIncomeExpenditureMonitor.DefaultView.ToTable().Rows.Count > 0 Then
                    iValue = CInt(tblClientIncomeExpenditureMonitor.DefaultView.ToTable().Rows(0).Item("TotalValue"))
                End If

                'Remove filter
                tblClientIncomeExpenditureMonitor.DefaultView.RowFilter = String.Empty
                'Remove sort
                tblClientIncomeExpenditureMonitor.DefaultView.Sort = String.Empty
            End If
        End Using

        'return value
        Return iValue

    End Function

    ''' <summary>
    ''' Adds a monitoring row for the loaded client. The values are positional, so their order must
    ''' match the column order of the table.
    ''' </summary>
    Shared Sub AddClientIncomeExpenditureRow(ByVal eType As crmDBA.IncomeExpenditureTypes, ByVal eApplicant As crmDBA.Applicant, ByVal iValueToReport As Integer, ByVal bReportValue As Boolean)

        Dim _rowContent() As Object = New Object() {ClientData.ClientRef, Convert.ToInt32(eApplicant), Convert.ToInt32(eType), iValueToReport, bReportValue, _
            crmDBA.DataAccess.uniqueKey, User.CurrentUserRef, Now, User.CurrentUserRef, Now}

        ClientData.DB.ClientIncomeExpenditureMonitor.Rows.Add(_rowContent)
    End Sub

    ''' <summary>
    ''' Records an income or expenditure value. The first non-zero value becomes an unreported
    ''' baseline. Later, a value that differs from the newest row and crosses the threshold measured
    ''' from the baseline is added as a reportable row.
    ''' </summary>
    Shared Sub MonitorIncomeExpenditure(ByVal eType As crmDBA.IncomeExpenditureTypes, ByVal eApplicant As crmDBA.Applicant, ByVal iNewValue As Integer)

        ' A first value of 0 or less is not recorded, so no baseline exists until a positive value
        ' arrives.
        If IncomeExpenditureRecordExists(eType, eApplicant) Then
            ' Repeating the newest value adds nothing.
            If Not IncomeExpenditureRecordExists(eType, eApplicant, iNewValue) Then
                If MonitorValue(eType, eApplicant, iNewValue) Then
                    AddClientIncomeExpenditureRow(eType, eApplicant, iNewValue, True)
                End If
            End If

        Else
            If iNewValue > 0 Then
                AddClientIncomeExpenditureRow(eType, eApplicant, iNewValue, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Decides whether iNewValue has moved from the oldest recorded value by at least the threshold
    ''' percentage, in the direction given by the percentage's sign. A percentage of 0 never
    ''' triggers.
    ''' </summary>
    Private Shared Function MonitorValue(ByVal eType As crmDBA.IncomeExpenditureTypes, ByVal eApplicant As crmDBA.Applicant, ByVal iNewValue As Integer) As Boolean

        'Create variables
        Dim bMonitorValue As Boolean = False

        'Get the monitoring percentage
        Dim dIncomeExpenditureMonitoringPercentage As Double = GetIncomeExpenditureMonitoringPercentage(eType)

        'Get the original value
        Dim iOriginalValue = GetOriginalIncomeExpenditureValue(eType, eApplicant)

        'Sanity Check, dMonitoring Percentage can not be 0
        'Build mode should always load ''Below Threshold Indicator'' with a reasonable value
        If dIncomeExpenditureMonitoringPercentage > 0 Then
            'Above Threshold
            'The value has increased above the threshold, log it
            If iNewValue > iOriginalValue Then
                ' Example: threshold 10 and original 1000 give a limit of 100. A new value of 1100
                ' triggers (100 is at least 100), while 1099 does not.
                If (iNewValue - iOriginalValue) >= Convert.ToInt32((dIncomeExpenditureMonitoringPercentage / 100) * iOriginalValue) Then
                    bMonitorValue = True
                End If
            End If
        ElseIf dIncomeExpenditureMonitoringPercentage < 0 Then
            'Below Threshold
            'The value has reduced above the threshold, log it
            If iNewValue < iOriginalValue Then
                ' Example: threshold -10 and original 1000 give a limit of 100. A new value of 900
                ' triggers, and 901 does not.
                If (iOriginalValue - iNewValue) >= Convert.ToInt32((-dIncomeExpenditureMonitoringPercentage / 100) * iOriginalValue) Then
                    bMonitorValue = True
                End If
            End If
        End If

        'Return value
        Return bMonitorValue
    End Function

    ''' <summary>
    ''' Returns the value of the first row flagged for reporting for this applicant and type, in
    ''' view order. Returns Nothing when there is no such row.
    ''' </summary>
    Shared Function GetClientIncomeExpenditureValueToReport(ByVal eType As crmDBA.IncomeExpenditureTypes, ByVal eApplicant As crmDBA.Applicant) As Integer?

        'Create variables
        Dim sRowFilter As String = String.Empty
        Dim iValueToReport As Integer?

        'Get the data
        Using tblClientIncomeExpenditureMonitor As ClientDataSet.ClientIncomeExpenditureMonitorDataTable = ClientData.DB.ClientIncomeExpenditureMonitor

            'Only when there are records
            If tblClientIncomeExpenditureMonitor.Rows.Count > 0 Then

                'Create filter
                sRowFilter = "Client = " & Convert.ToInt32(eApplicant) & " AND TypeID = " & Convert.ToInt32(eType) & " AND ReportValue = True"

                'Apply filter
                tblClientIncomeExpenditureMonitor.DefaultView.RowFilter = sRowFilter

                'Take the value to report
                If tblClientIncomeExpenditureMonitor.DefaultView.ToTable().Rows.Count > 0 Then
                    iValueToReport = tblClientIncomeExpenditureMonitor.DefaultView.ToTable().Rows(0).Item("TotalValue")
                End If

                'Remove filter
                tblClientIncomeExpenditureMonitor.DefaultView.RowFilter = String.Empty
            End If
        End Using

        'return value
        Return iValueToReport

    End Function

    ''' <summary>
    ''' Clears the report flag on the first flagged row for this applicant and type, in the client
    ''' passed in rather than the shared ClientData. Other flagged rows keep their flag.
    ''' </summary>
    Shared Sub ResetClientIncomeExpenditureValueToReport(ByVal eType As crmDBA.IncomeExpenditureTypes, ByVal eApplicant As crmDBA.Applicant, ByVal MyClientData As crmDBA.Client)

        'Create variables
        Dim sRowFilter As String = String.Empty

        'Only when there are records
        If MyClientData.DB.ClientIncomeExpenditureMonitor.Rows.Count > 0 Then

            'Create filter
            sRowFilter = "Client = " & Convert.ToInt32(eApplicant) & " AND TypeID = " & Convert.ToInt32(eType) & " AND ReportValue = True"

            'Check records matches
            Dim foundrows() As DataRow = MyClientData.DB.ClientIncomeExpenditureMonitor.Select(sRowFilter)

            If foundrows.Length > 0 Then
                MyClientData.DB.ClientIncomeExpenditureMonitor.Select(sRowFilter)(0).Item("ReportValue") = False
            End If

        End If


    End Sub

#End Region


    ''' <summary>
    ''' Returns the path of CustomGridConfig.xml in the config folder. If the file is missing, it
    ''' shows a message and returns "".
    ''' </summary>
    Public Shared Function GetCustomGridConfigFileName() As String

        Dim fileName As String = FileLocations.ConfigFilePath & "CustomGridConfig.xml"

        If System.IO.File.Exists(fileName) Then
            Return fileName
        Else
            crmDBA.DataAccess.MsgBox("File not found " & fileName, MsgBoxStyle.Information, "The Key")
            Return String.Empty
        End If

    End Function

    ''' <summary>
    ''' Works out which fact-find assembly to load from the user setting, with "crmFactFind.dll" as
    ''' the default. ".dll" is removed, and a blank name falls back to "crmFactFind". Returns "" if
    ''' the assembly cannot be loaded, after logging why.
    ''' </summary>
    Public Shared Function GetFactFindAssemblyName() As String

        Dim factFindAssembly As String = _User.GetValue("FactFindDllName", "crmFactFind.dll").Trim

        ' Example: "MyFind.dll" becomes "MyFind", the name form that Assembly.Load expects.
        factFindAssembly = factFindAssembly.Replace(".dll", String.Empty)

        If factFindAssembly = String.Empty Then factFindAssembly = "crmFactFind"

        Try
            ' The load here only checks that the assembly is available; GetFactfindControlFromDll
            ' loads it again to create the control.
            Reflection.Assembly.Load(factFindAssembly)
        Catch ex As IO.FileNotFoundException
            crmDBA.DataAccess.LogError("Please check if you have the correct factfind dll set up in system setup." & vbCrLf & _
                                        "Error : " & ex.ToString)
            factFindAssembly = String.Empty
        Catch ex As Exception
            crmDBA.DataAccess.LogError(ex.Message)
            factFindAssembly = String.Empty
        End Try

        Return factFindAssembly


    End Function

    ''' <summary>
    ''' Creates the fact-find control from the configured assembly. Returns Nothing when no assembly
    ''' name is available or creation fails.
    ''' </summary>
    Private Shared Function GetFactfindControlFromDll() As FactFindNew.IFactFindControl

        GetFactfindControlFromDll = Nothing

        Try

            ' Load dll from assembly name.
            Dim assemblyName As New Reflection.AssemblyName()
            assemblyName.Name = GetFactFindAssemblyName()
            If assemblyName.Name.Length = 0 Then Return Nothing
            Dim assembly As Reflection.Assembly = Reflection.Assembly.Load(assemblyName)

            Dim factFind As String = String.Empty

            ' The default assembly keeps its class under "crm.FactFindNew". Other assemblies must
            ' expose a FactFind class under a namespace equal to their own name, for example
            ' "MyFind.FactFind".
            If assemblyName.Name.Trim.ToLower.Equals("crmfactfind") Then
                factFind = "crm.FactFindNew.FactFind"
            Else
                factFind = assemblyName.Name & ".FactFind"
            End If

            ' Create instance of assembly.
            GetFactfindControlFromDll = DirectCast( _
                assembly.CreateInstance(factFind, True), _
                FactFindNew.IFactFindControl _
            )
        Catch ex As Exception
            ' The error file is written only when the client is not in client mode. The log
            ' message is written in both cases.
            If Not ClientData.ClientMode Then
                crmDBA.DataAccess.RecordToErrorTextFile(ex, _DBsettings, "")
            End If
            crmDBA.DataAccess.LogError("Please check if you have the correct factfind dll set up in system setup." & vbCrLf & "Error : " & ex.Message)

        End Try

    End Function

    Shared Function IsEmailValid(ByVal email As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(email, "\b[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}\b", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
    End Function
    ''' <summary>
    ''' A new array is built on each call, so callers can change theirs without affecting later
    ''' calls.
    ''' </summary>
    Shared Function TaxRates() As String()

        TaxRates = New String() {"0", "20", "40", "50"}

    End Function
End Class
