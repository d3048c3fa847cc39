' Gives one object two jobs: reading and writing the valuation-instruction and callback tables
' through DataAccess with a DBSetting, and calling the VEx web service proxies whose addresses and
' credentials come from SystemData. Each database method runs AssertDBSetting first. It then
' builds a parameterised SqlCommand, passes it through DataAccess.SqlCommandTextWithValues, and
' runs the result with RunSQL, RunSQLScalar or GetDataSet against mDbSetting. Proxies are built on
' first use and cached per instance. Lender, report-type and valuer lookups also run as Begin/End
' calls whose pending handles are tracked, so CancelAllAsyncRequests can abort them. Valuation
' instructions are keyed by ClientRef plus ID, and callbacks by CallbackID.
Option Explicit On
Option Strict On
Imports System.Data.SqlClient

Namespace VEx
    
    ''' <summary>
    ''' Each half is checked only when it is used: an instance built without SystemData can still
    ''' run every database method, and one whose DBSetting is Nothing can still call the web
    ''' services.
    ''' </summary>
    Public Class VExData

#Region "Class variables & constructors"
        '' Name of the TaskGroup for initiating a Valuation Instruction
        Public Shared ReadOnly Property InstructionTaskGroupName() As String
            Get
                ' Shared, so it can be read without building an instance or supplying either
                ' setting.
                Return "VEX_INSTRUCTION_TASK"
            End Get
        End Property

        ''' <summary>
        ''' Neither field has a setter, so whatever the constructor stores stays for the lifetime of
        ''' the instance.
        ''' </summary>
        Private mDbSetting As DataAccess.DBSetting = Nothing
        Private mSystemData As SystemData = Nothing
        ''' <summary>
        ''' Private, so callers outside the class must use the public constructor and pass a
        ''' DBSetting argument, even if it is Nothing.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <param name="DBSetting">Required to access the crm DataBase Valuations cache tables</param>
        ''' <param name="SystemData">Required to access the VEX Web Services</param>
        Public Sub New(DBSetting As DataAccess.DBSetting, Optional SystemData As SystemData = Nothing)
            ' A Nothing argument leaves the field at Nothing without error; the failure shows up
            ' later, when AssertDBSetting or AssertSystemData runs inside a method that needs the
            ' field.
            If DBSetting IsNot Nothing Then mDbSetting = DBSetting
            If SystemData IsNot Nothing Then mSystemData = SystemData
        End Sub

        ''' <summary>
        ''' Throws a plain Exception rather than a typed one, so callers can only tell this case
        ''' apart by its message.
        ''' </summary>
        Private Sub AssertDBSetting()
            If mDbSetting Is Nothing Then Throw New Exception("DBSetting must be set before accessing VEx Valuation Data")
        End Sub

        Private Sub AssertSystemData()
            If mSystemData Is Nothing Then Throw New Exception("SystemData must be set before accessing VEx Web Services")
        End Sub


#End Region

#Region "VEx Web Services"

        ''' <summary>
        ''' These are two separate proxy instances even when both settings give the same URL, so
        ''' cancelling or aborting work on one does not touch the other.
        ''' </summary>
        Private mWsVExInstruction As crmDBA.Evdetec.VEx = Nothing
        Private mWsVExInformation As crmDBA.Evdetec.VEx = Nothing

        Private ReadOnly Property WsVExInstruction() As crmDBA.Evdetec.VEx
            Get
                If mWsVExInstruction Is Nothing Then
                    ' URL, username and password default to empty strings when unset; an empty
                    ' username makes WsVEx use the process's default credentials and ignore the
                    ' password.
                    mWsVExInstruction = WsVEx(mSystemData.GetValue("VExInstructionURL", ""), mSystemData.GetValue("VExInstructionUsername", ""), mSystemData.GetValue("VExInstructionPassword", ""))
                End If
                Return mWsVExInstruction
            End Get
        End Property
        Private ReadOnly Property WsVExInformation() As crmDBA.Evdetec.VEx
            Get
                If mWsVExInformation Is Nothing Then
                    ' Empty username and password are passed on purpose, so the information proxy
                    ' always authenticates with the default credentials of the running process.
                    mWsVExInformation = WsVEx(mSystemData.GetValue("VExInformationURL", ""), String.Empty, String.Empty)
                End If
                Return mWsVExInformation
            End Get
        End Property
        ''' <summary>
        ''' Builds a new proxy on every read; only the two wrapper properties above cache the
        ''' result, so read those rather than this one.
        ''' </summary>
        Private ReadOnly Property WsVEx(URL As String, Username As String, Password As String) As crmDBA.Evdetec.VEx
            Get
                AssertSystemData()
                Dim ws As New crmDBA.Evdetec.VEx
                ' override the value of the URL from web_references config (which can't be changed without a Web Reference re-sync)
                If Not URL = String.Empty Then ws.Url = URL

                If Not Username = String.Empty Then
                    Dim cc As New Net.CredentialCache()
                    ' The cache entry is registered after the URL override, so its key is the
                    ' address that is actually called; Negotiate lets the server choose Kerberos
                    ' or NTLM.
                    cc.Add(New Uri(ws.Url), "Negotiate", New System.Net.NetworkCredential(Username, Password))
                    ws.Credentials = cc
                Else
                    ' With no username the call runs as the Windows identity of the current
                    ' process or thread.
                    ws.Credentials = System.Net.CredentialCache.DefaultCredentials
                End If

                Return ws
            End Get
        End Property

#End Region

#Region "VEx Web Services : Methods"

        ''' <summary>
        ''' Sends an instruction from this firm's source to the instruction service; its answer is
        ''' returned, a refusal thrown.
        ''' </summary>
        Public Function SubmitVExInstruction(ByVal InstructionXml As String, Version As Integer) As String
            ' The source GUID is read from SystemData on each call and is an empty string when
            ' unset; InstructionXml and Version are passed through unchanged.
            Return WsVExInstruction.SubmitVExInstruction(InstructionXml, Version, mSystemData.GetValue("VExInstructionSourceGUID", ""))
        End Function

#End Region

#Region "VEx Web Services : Async Methods for getting lenders, report types and valuers"

        ''' <summary>
        ''' Reading Url forces the lazy proxy to be built, so this can fail in the same ways a
        ''' service call would when settings are missing.
        ''' </summary>
        Public Function InstructionURL() As String
            Return WsVExInstruction.Url
        End Function
        Public Function InformationURL() As String
            Return WsVExInformation.Url
        End Function

        ''' <summary>
        ''' Holds handles for Begin calls still in flight; it is locked on itself because callbacks
        ''' remove entries on thread-pool threads while callers add them on their own threads.
        ''' </summary>
        Private ReadOnly mPendingRequests As New List(Of IAsyncResult)
        Private Sub TrackRequest(Request As IAsyncResult)
            SyncLock mPendingRequests
                ' A callback can finish before its Begin call returns, and it then finds nothing
                ' to remove. Skipping completed handles here keeps such a handle from being left
                ' in the list for good.
                If Not Request.IsCompleted Then mPendingRequests.Add(Request)
            End SyncLock
        End Sub
        Private Sub UntrackRequest(Request As IAsyncResult)
            SyncLock mPendingRequests
                ' List.Remove returns False and changes nothing when the handle was never added.
                mPendingRequests.Remove(Request)
            End SyncLock
        End Sub

        ''' <summary>
        ''' Handlers receive a new list that this instance keeps no reference to, so they may change
        ''' it freely.
        ''' </summary>
        Public Event AsyncLendersReceived(ByVal Lenders As List(Of VExLender))
        Public Sub GetVexLendersAsync()
            ' The proxy itself is passed as AsyncState, so the callback can call End on the same
            ' instance that began the request.
            TrackRequest(WsVExInformation.BeginGetVExLenders(New AsyncCallback(AddressOf LendersReceived), WsVExInformation))
        End Sub

        ''' <summary>
        ''' Runs on a thread-pool thread, so AsyncLendersReceived is raised there and UI handlers
        ''' must marshal back themselves. An error from the service, or a cancelled request, is
        ''' caught here, and the event is then not raised.
        ''' </summary>
        Private Sub LendersReceived(AsyncResult As IAsyncResult)
            ' Untracking comes before End, so failed or aborted requests also leave the pending
            ' list.
            UntrackRequest(AsyncResult)

            Dim ws_Vex As crmDBA.Evdetec.VEx = CType(AsyncResult.AsyncState, crmDBA.Evdetec.VEx)
            Dim l_Lenders As New List(Of VExLender)

            Try
                ' EndGetVExLenders rethrows any service or abort error. Because the mapping sits
                ' inside the Try, a partly filled list is thrown away rather than raised.
                For Each l_Lender As crmDBA.Evdetec.VExLender In ws_Vex.EndGetVExLenders(AsyncResult)
                    ' Only ID and Name are copied, so event handlers never see the proxy's
                    ' generated type.
                    l_Lenders.Add(New VExLender(l_Lender.ID, l_Lender.Name))
                Next
            Catch ex As Exception
                Return
            End Try

            ' Raised outside the Try, so an exception thrown by a handler is not swallowed by the
            ' Catch above it.
            RaiseEvent AsyncLendersReceived(l_Lenders)

        End Sub

        ''' <summary>
        ''' Blocking counterpart of GetVexLendersAsync. It maps to the same VExLender type, so both
        ''' paths give callers the same shape. FromInstructionService asks the instruction service
        ''' instead of the information service.
        ''' </summary>
        Public Function GetVExLenders(Optional ByVal FromInstructionService As Boolean = False) As List(Of VExLender)
            Dim l_Lenders As New List(Of VExLender)

            ' The three-argument If evaluates only the chosen branch, so only the proxy that is
            ' actually needed gets built. Service errors reach the caller here, unlike in the
            ' async path.
            For Each l_Lender As crmDBA.Evdetec.VExLender In If(FromInstructionService, WsVExInstruction, WsVExInformation).GetVExLenders
                l_Lenders.Add(New VExLender(l_Lender.ID, l_Lender.Name))
            Next

            Return l_Lenders
        End Function

        Public Event AsyncReportTypesReceived(ByVal ReportTypes As List(Of VExReportType))
        Public Sub GetVexReportTypesAsync()
            ' Same pattern as GetVexLendersAsync: the handle is tracked and the information proxy
            ' is carried as state.
            TrackRequest(WsVExInformation.BeginGetVExReportTypes(New AsyncCallback(AddressOf ReportTypesReceived), WsVExInformation))
        End Sub
        ''' <summary>
        ''' Mirrors LendersReceived: untrack first, map ID and Name inside the Try, return silently
        ''' on failure, and raise the event only on success.
        ''' </summary>
        Private Sub ReportTypesReceived(AsyncResult As IAsyncResult)
            UntrackRequest(AsyncResult)

            Dim ws_Vex As crmDBA.Evdetec.VEx = CType(AsyncResult.AsyncState, crmDBA.Evdetec.VEx)
            Dim l_ReportTypes As New List(Of VExReportType)

            Try
                ' An empty service reply still reaches the event below as an empty list; only an
                ' exception prevents the event.
                For Each l_ReportType As crmDBA.Evdetec.VExReportType In ws_Vex.EndGetVExReportTypes(AsyncResult)
                    l_ReportTypes.Add(New VExReportType(l_ReportType.ID, l_ReportType.Name))
                Next
            Catch ex As Exception
                Return
            End Try

            RaiseEvent AsyncReportTypesReceived(l_ReportTypes)

        End Sub

        Public Event AsyncValuersReceived(ByVal Valuers As List(Of VExValuer))
        Public Sub GetVexValuersAsync()
            ' Same pattern as GetVexLendersAsync, for valuers.
            TrackRequest(WsVExInformation.BeginGetVExValuers(New AsyncCallback(AddressOf ValuersReceived), WsVExInformation))
        End Sub
        ''' <summary>
        ''' Mirrors LendersReceived. A failure in EndGetVExValuers, including an abort from
        ''' CancelAllAsyncRequests, means AsyncValuersReceived is never raised for that request.
        ''' </summary>
        Private Sub ValuersReceived(AsyncResult As IAsyncResult)
            UntrackRequest(AsyncResult)

            Dim ws_Vex As crmDBA.Evdetec.VEx = CType(AsyncResult.AsyncState, crmDBA.Evdetec.VEx)
            Dim l_Valuers As New List(Of VExValuer)

            Try
                For Each l_Valuer As crmDBA.Evdetec.VExValuer In ws_Vex.EndGetVExValuers(AsyncResult)
                    l_Valuers.Add(New VExValuer(l_Valuer.ID, l_Valuer.Name))
                Next
            Catch ex As Exception
                Return
            End Try

            RaiseEvent AsyncValuersReceived(l_Valuers)

        End Sub

        ''' <summary>
        ''' After this runs, aborted requests end in their callbacks' Catch blocks, so callers
        ''' should not wait for the Received events of those requests.
        ''' </summary>
        Public Sub CancelAllAsyncRequests()
            If WsVExInformation IsNot Nothing Then WsVExInformation.CancelAsync(Nothing)
            Dim l_Requests As IAsyncResult()
            SyncLock mPendingRequests
                ' The list is copied under the lock and aborted outside it. Callbacks triggered by
                ' an abort call UntrackRequest, which takes the same lock and changes the list, so
                ' they must not change the list while it is being enumerated.
                l_Requests = mPendingRequests.ToArray()
            End SyncLock
            For Each l_Request As IAsyncResult In l_Requests
                ' Only handles of this type can be aborted; any other IAsyncResult in the list is
                ' skipped.
                Dim l_WebRequest As System.Web.Services.Protocols.WebClientAsyncResult = TryCast(l_Request, System.Web.Services.Protocols.WebClientAsyncResult)
                If l_WebRequest IsNot Nothing Then l_WebRequest.Abort()
            Next
        End Sub


#End Region

#Region "Main Logic"

        ''' <summary>
        ''' None adds no condition on Sent, so both sent and unsent rows within the date range are
        ''' returned.
        ''' </summary>
        Public Enum ValuationFilterType
            None
            Sent
            Unsent
        End Enum

#End Region

#Region "Callback Access"

        ''' <summary>
        ''' Explicit values 1 and 2; any other value, including 0, matches neither Case in
        ''' GetCallbacks_ByFilter and applies no source filter.
        ''' </summary>
        Public Enum CallbackNotificationType
            CallbackNotification_Status = 1
            CallbackNotification_Report = 2
        End Enum

        Public Function GetValuationInstructions_ByFilter(StartDate As Date, EndDate As Date, ValuationFilter As ValuationFilterType) As VExDataSet.VExValuationInstructionDataTable
            AssertDBSetting()

            Dim FilterStr As String = String.Empty

            ' The date range is tested against LastUpdated, not Created or Sent. Any update method
            ' below that sets LastUpdated therefore moves a row into the current range.
            FilterStr = " Where LastUpdated Between @StartDateTime And @EndDateTime"

            Select Case ValuationFilter
                Case ValuationFilterType.Sent
                    FilterStr &= " And Sent Is not Null"
                Case ValuationFilterType.Unsent
                    FilterStr &= " And Sent Is Null"
            End Select

            ' At most 100 rows, ordered by Sent descending; in SQL Server NULLs sort lowest, so
            ' unsent rows come after sent ones. The left joins keep instructions whose client,
            ' product or user rows are missing, and Coalesce shows 'indeterminate' where a joined
            ' name concatenates to NULL. ErrorMessageLength is 0 when ErrorMessage is NULL. A
            ' Sender that is an empty string matches neither When branch, so Sender comes back
            ' NULL.
            Dim sqlQuery As String = "Select	Top 100		" &
                "VI.ClientRef		" &
                ",VI.ID		" &
                ",Coalesce(Len(ErrorMessage),0) As ErrorMessageLength		" &
                ",VI.Sent		" &
                ",Case		" &
                      "When VI.Sender Is Null Then ''		" &
                                         "When VI.Sender <> '' Then Coalesce(U2.Firstname + ' ' + U2.Surname,'indeterminate')		" &
                                         "End As Sender		" &
                                     ",Coalesce(MD.Address_Line1,'indeterminate') As [Address]		" &
                                     ",Coalesce(C.FirstName_1 + ' ' +C.Surname_1,'indeterminate') As Client		" &
                                     ",Coalesce(U.Firstname + ' ' + U.Surname,'indeterminate') As Advisor		" &
                                     ",VI.CaseReference		" &
                                      ",VI.Created		" &
                                      ",VI.LastUpdated " &
                          "From	VExValuationInstruction As VI Left Outer Join	" &
                                "Client As C On C.ClientRef=VI.ClientRef Left Outer Join	" &
                                "ClientProducts As CP On CP.ClientRef=VI.ClientRef And CP.ID=VI.ID Left Outer Join	" &
                                "MortgageDetails As MD On MD.ClientRef=VI.ClientRef And MD.ID=VI.ID Left Outer Join	" &
                                "Users As U On U.UserRef=CP.Advisor Left Outer Join	" &
                                "Users As U2 On U2.UserRef=VI.Sender" & FilterStr & " Order By VI.Sent Desc"


            ' Widens the range to whole days: a StartDate at 14:30 becomes 00:00:00 of that day,
            ' and an EndDate at 09:00 becomes 23:59:59 of its day, both inclusive under Between.
            Dim dStart As New Date(StartDate.Year, StartDate.Month, StartDate.Day, 0, 0, 0)
            Dim dEnd As New Date(EndDate.Year, EndDate.Month, EndDate.Day, 23, 59, 59)

            Dim selectCommand = New System.Data.SqlClient.SqlCommand(sqlQuery)
            With selectCommand.Parameters
                .Add(New SqlParameter("@StartDateTime", SqlDbType.DateTime)).Value = dStart
                .Add(New SqlParameter("@EndDateTime", SqlDbType.DateTime)).Value = dEnd
            End With

            Dim ResultTable = New VExDataSet.VExValuationInstructionDataTable
            ' Merging into the typed DataTable gives callers typed columns. Only the first result
            ' table from GetDataSet is used.
            ResultTable.Merge(DataAccess.GetDataSet(DataAccess.SqlCommandTextWithValues(selectCommand), mDbSetting, "").Tables(0))

            Return ResultTable
        End Function

        ''' <summary>
        ''' Same query shape as GetValuationInstructions_ByFilter, but over VExCallback filtered on
        ''' Received. ProductID plays the part that ID plays for instructions.
        ''' </summary>
        Public Function GetCallbacks_ByFilter(NotificationType As CallbackNotificationType, StartDate As Date, EndDate As Date) As VExDataSet.VExCallbackDataTable
            AssertDBSetting()

            Dim NotificationTypeFilter = ""
            Select Case NotificationType
                Case CallbackNotificationType.CallbackNotification_Status
                    ' Matches only rows whose SourceGUID is exactly 'STATUS' or 'REPORT'.
                    ' Callback_Insert stores SourceGUID as given, so other values appear only
                    ' under an unfiltered type.
                    NotificationTypeFilter = " And CB.SourceGUID='STATUS'"
                Case CallbackNotificationType.CallbackNotification_Report
                    NotificationTypeFilter = " And CB.SourceGUID='REPORT'"
            End Select

            ' Capped at 100 rows, newest Received first. The same left joins and 'indeterminate'
            ' fallbacks apply as for instructions.
            Dim sqlQuery As String = "Select" &
                "	Top 100 " &
                "		CB.Received " &
                "		,CB.Comments " &
                "		,Coalesce(MD.Address_Line1,'indeterminate') As [Address] " &
                "		,Coalesce(C.FirstName_1 + ' ' +C.Surname_1,'indeterminate') As Client " &
                "		,Coalesce(U.Firstname + ' ' + U.Surname,'indeterminate') As Advisor " &
                "		,CB.CaseReference " &
                "		,CB.CallbackID " &
                "From	VExCallback As CB Left Outer Join" &
                "	Client As C On C.ClientRef=CB.ClientRef Left Outer Join" &
                "	ClientProducts As CP On CP.ClientRef=CB.ClientRef And CP.ID=CB.ProductID Left Outer Join" &
                "	MortgageDetails As MD On MD.ClientRef=CB.ClientRef And MD.ID=CB.ProductID Left Outer Join" &
                "	Users As U On U.UserRef=CP.Advisor Where Received Between @StartDateTime And @EndDateTime" & NotificationTypeFilter & " Order By CB.Received Desc"

            ' Same whole-day widening as in GetValuationInstructions_ByFilter: midnight at the
            ' start and 23:59:59 at the end.
            Dim sd As New Date(StartDate.Year, StartDate.Month, StartDate.Day, 0, 0, 0)
            Dim ed As New Date(EndDate.Year, EndDate.Month, EndDate.Day, 23, 59, 59)

            Dim cmd = New System.Data.SqlClient.SqlCommand(sqlQuery)
            With cmd.Parameters
                .Add(New SqlParameter("@StartDateTime", SqlDbType.DateTime)).Value = sd
                .Add(New SqlParameter("@EndDateTime", SqlDbType.DateTime)).Value = ed
            End With

            Dim dt = New VExDataSet.VExCallbackDataTable
            dt.Merge(DataAccess.GetDataSet(DataAccess.SqlCommandTextWithValues(cmd), mDbSetting, "").Tables(0))
            Return dt
        End Function

        ''' <summary>
        ''' Returns the raw callback XML stored by Callback_Insert, for one CallbackID.
        ''' </summary>
        Public Function GetCallbackXML_ByCallbackID(ByVal CallbackID As Integer) As String
            AssertDBSetting()
            Dim sqlQuery As String = "Select	Xml" &
                " From    VExCallback " &
                " Where   CallbackID=@CallbackID"

            Dim cmd = New System.Data.SqlClient.SqlCommand(sqlQuery)
            With cmd.Parameters
                .Add(New SqlParameter("@CallbackID", SqlDbType.Int)).Value = CallbackID
            End With

            Return CStr(DataAccess.RunSQLScalar(DataAccess.SqlCommandTextWithValues(cmd), mDbSetting))
        End Function

        Public Function GetCallbackErrorMessage_ByCallbackID(ByVal CallbackID As Integer) As String
            AssertDBSetting()
            ' Coalesce returns the placeholder text only when the row exists and its ErrorMessage
            ' is NULL.
            Dim sqlQuery As String = "Select	Coalesce(ErrorMessage,'No error recorded')" &
                " From    VExCallback " &
                " Where   CallbackID=@CallbackID"

            Dim cmd = New System.Data.SqlClient.SqlCommand(sqlQuery)
            With cmd.Parameters
                .Add(New SqlParameter("@CallbackID", SqlDbType.Int)).Value = CallbackID
            End With

            Return CStr(DataAccess.RunSQLScalar(DataAccess.SqlCommandTextWithValues(cmd), mDbSetting))
        End Function

        ''' <summary>
        ''' Returns the new CallbackID, or 0 when anything fails, including a missing DBSetting.
        ''' Callers should check for 0 before passing the ID to Callback_Update or the save methods.
        ''' </summary>
        Public Function Callback_Insert(ByVal xmlVExCallback As String, VersionID As Integer, ByVal SourceGUID As String) As Integer
            Try
                AssertDBSetting()

                Dim sqlQuery As String = "Insert Into VExCallback " &
                                    "(Xml,VersionID,SourceGUID,Received)" &
                                " Values" &
                                    "(@Xml,@VersionID,@SourceGUID,@Received) ; Select @@Identity"
                Dim insertCommand = New System.Data.SqlClient.SqlCommand(sqlQuery)
                With insertCommand.Parameters
                    .Add(New SqlParameter("@Xml", SqlDbType.NVarChar)).Value = xmlVExCallback
                    .Add(New SqlParameter("@VersionID", SqlDbType.Int)).Value = VersionID
                    .Add(New SqlParameter("@SourceGUID", SqlDbType.VarChar, 50)).Value = SourceGUID
                    ' Received uses this process's local clock, not the database server's.
                    ' GetCallbacks_ByFilter's date range is compared against this value.
                    .Add(New SqlParameter("@Received", SqlDbType.DateTime)).Value = Now
                End With

                ' SQL Server returns @@Identity as a numeric value, and CInt converts it; an
                ' identity above Integer.MaxValue would fail and fall into the Catch, which
                ' returns 0.
                Return CInt(DataAccess.RunSQLScalar(DataAccess.SqlCommandTextWithValues(insertCommand), mDbSetting))

            Catch ex As Exception
                Return 0
            End Try

        End Function

        ''' <summary>
        ''' Failures here are passed to the caller. Failures in the delete and save methods below
        ''' are caught and dropped, so the caller is never told whether the row changed.
        ''' </summary>
        Public Sub Callback_Update(ByVal CallbackID As Integer, ByVal CaseReference As String, ByVal ClientRef As String, ByVal ProductID As String, ByVal Advisor As String, ByVal InstructionSystemID As String)
            ' The Try exists only to rethrow: a bare Throw keeps the original stack trace, so
            ' missing DBSetting and RunSQL failures reach the caller unchanged.
            Try
                AssertDBSetting()
                Dim sqlQuery As String = "Update VExCallback " &
                            "Set CaseReference=@CaseReference " &
                            "  , ClientRef=@ClientRef " &
                            "  , ProductID=@ProductID " &
                            "  , Advisor=@Advisor " &
                            "  , InstructionSystemID=@InstructionSystemID " &
                            "Where CallbackID=@CallbackID"

                Dim updateCommand = New System.Data.SqlClient.SqlCommand(sqlQuery)

                With updateCommand.Parameters
                    .Add(New SqlParameter("@CallbackID", SqlDbType.Int)).Value = CallbackID
                    .Add(New SqlParameter("@CaseReference", SqlDbType.VarChar, 50)).Value = CaseReference
                    .Add(New SqlParameter("@ClientRef", SqlDbType.VarChar, 50)).Value = ClientRef
                    .Add(New SqlParameter("@ProductID", SqlDbType.VarChar, 50)).Value = ProductID
                    .Add(New SqlParameter("@Advisor", SqlDbType.VarChar, 50)).Value = Advisor
                    ' InstructionSystemID is declared as VarChar(32), while the other text
                    ' parameters are VarChar(50).
                    .Add(New SqlParameter("@InstructionSystemID", SqlDbType.VarChar, 32)).Value = InstructionSystemID
                End With

                ' A False result from RunSQL is turned into an exception that carries the
                ' CallbackID, so callers see failure as an exception rather than a return value.
                If Not DataAccess.RunSQL(DataAccess.SqlCommandTextWithValues(updateCommand), mDbSetting) Then
                    Throw New Exception("Unable to update VEx callback " & CallbackID)
                End If
            Catch ex As Exception
                Throw
            End Try
        End Sub

        Public Sub Callback_Delete(ByVal CallbackID As Integer)
            Try
                AssertDBSetting()

                Dim sqlQuery As String = "Delete VExCallback " &
                            "Where CallbackID=@CallbackID"

                Dim deleteCommand = New System.Data.SqlClient.SqlCommand(sqlQuery)

                With deleteCommand.Parameters
                    .Add(New SqlParameter("@CallbackID", SqlDbType.Int)).Value = CallbackID
                End With

                ' The Boolean from RunSQL is discarded, and any exception is dropped by the empty
                ' Catch.
                DataAccess.RunSQL(DataAccess.SqlCommandTextWithValues(deleteCommand), mDbSetting)
            Catch ex As Exception
            End Try
        End Sub

        Public Sub Callback_SaveErrorMessage(ByVal CallbackID As Integer, ByVal ErrorMessage As String)
            Try
                AssertDBSetting()

                Dim sqlQuery As String = "Update VExCallback " &
                            "Set ErrorMessage=@ErrorMessage " &
                            "Where CallbackID=@CallbackID"

                Dim deleteCommand = New System.Data.SqlClient.SqlCommand(sqlQuery)

                With deleteCommand.Parameters
                    .Add(New SqlParameter("@CallbackID", SqlDbType.Int)).Value = CallbackID
                    ' NVarChar without a length, so the message text is not cut to a declared size
                    ' by the parameter definition.
                    .Add(New SqlParameter("@ErrorMessage", SqlDbType.NVarChar)).Value = ErrorMessage
                End With

                ' ErrorMessage is what GetCallbackErrorMessage_ByCallbackID reads back. Storing
                ' Nothing is not rejected here, and such a row later reads as 'No error recorded'.
                DataAccess.RunSQL(DataAccess.SqlCommandTextWithValues(deleteCommand), mDbSetting)
            Catch ex As Exception
            End Try
        End Sub

        Public Sub Callback_SaveComments(ByVal CallbackID As Integer, ByVal Comments As String)
            Try
                AssertDBSetting()

                Dim sqlQuery As String = "Update VExCallback " &
                            "Set Comments=@Comments " &
                            "Where CallbackID=@CallbackID"

                Dim deleteCommand = New System.Data.SqlClient.SqlCommand(sqlQuery)

                With deleteCommand.Parameters
                    .Add(New SqlParameter("@CallbackID", SqlDbType.Int)).Value = CallbackID
                    ' Comments is the column GetCallbacks_ByFilter returns in its result rows.
                    .Add(New SqlParameter("@Comments", SqlDbType.NVarChar)).Value = Comments
                End With

                DataAccess.RunSQL(DataAccess.SqlCommandTextWithValues(deleteCommand), mDbSetting)
            Catch ex As Exception
            End Try
        End Sub
#End Region

#Region "Valuation Instruction Access"
        '' Create a valuation instruction record with the unique ClientRef / ID key
        Public Function ValuationInstruction_Insert(ByVal ClientRef As String, ID As String, ByVal Xml As String, CaseReference As String, Advisor As String) As Boolean
            ' Unlike the callback methods there is no Try: a missing DBSetting throws, and any
            ' other outcome is whatever Boolean RunSQL returns. Sent, Sender and ErrorMessage
            ' start unset, so a new row counts as Unsent in GetValuationInstructions_ByFilter.
            AssertDBSetting()

            Dim sqlQueryInsert As String = "Insert Into VExValuationInstruction " &
                                 "(ClientRef,ID,Xml,CaseReference,Advisor,Created,LastUpdated)" &
                                " Values" &
                                 "(@ClientRef,@ID,@Xml,@CaseReference,@Advisor,@Created,@LastUpdated)"

            Dim insertCommand = New System.Data.SqlClient.SqlCommand(sqlQueryInsert)
            With insertCommand.Parameters
                .Add(New SqlParameter("@ClientRef", SqlDbType.VarChar, 50)).Value = ClientRef
                .Add(New SqlParameter("@ID", SqlDbType.VarChar, 50)).Value = ID
                .Add(New SqlParameter("@Xml", SqlDbType.NVarChar)).Value = Xml
                .Add(New SqlParameter("@CaseReference", SqlDbType.VarChar, 50)).Value = CaseReference
                .Add(New SqlParameter("@Advisor", SqlDbType.VarChar, 50)).Value = Advisor
                .Add(New SqlParameter("@Created", SqlDbType.DateTime)).Value = Now
                ' Created and LastUpdated both take Now, so a new row falls in the date range of
                ' the day it was created.
                .Add(New SqlParameter("@LastUpdated", SqlDbType.DateTime)).Value = Now
            End With

            Return DataAccess.RunSQL(DataAccess.SqlCommandTextWithValues(insertCommand), mDbSetting)
        End Function

        '' Update the record to indicate that it has been successfully sent
        Public Function ValuationInstruction_SentOk(ByVal ClientRef As String, ID As String, ByVal Sender As String) As Boolean
            AssertDBSetting()

            Dim sqlQueryUpdate As String = "Update  VExValuationInstruction " &
                                "Set" &
                                "		Sender=@Sender" &
                                "        ,Sent=@Sent" &
                                "        ,ErrorMessage=''" &
                                "        ,LastUpdated=@LastUpdated " &
                                "Where" &
                                "	ClientRef=@ClientRef And" &
                                "		ID=@ID"

            Dim insertCommand As New System.Data.SqlClient.SqlCommand(sqlQueryUpdate)
            With insertCommand.Parameters
                .Add(New SqlParameter("@ClientRef", SqlDbType.VarChar, 50)).Value = ClientRef
                .Add(New SqlParameter("@ID", SqlDbType.VarChar, 50)).Value = ID
                .Add(New SqlParameter("@Sender", SqlDbType.VarChar, 50)).Value = Sender
                ' Setting Sent is what moves the row from the Unsent to the Sent filter in
                ' GetValuationInstructions_ByFilter.
                .Add(New SqlParameter("@Sent", SqlDbType.DateTime)).Value = Now
                .Add(New SqlParameter("@LastUpdated", SqlDbType.DateTime)).Value = Now
            End With

            Return DataAccess.RunSQL(DataAccess.SqlCommandTextWithValues(insertCommand), mDbSetting)
        End Function

        '' Record Error Message against the valuation instruction
        Public Function ValuationInstruction_SentError(ByVal ClientRef As String, ID As String, ByVal ErrorMessage As String) As Boolean
            AssertDBSetting()

            ' Only ErrorMessage and LastUpdated change; Sent is left as it was, so an instruction
            ' sent earlier stays under the Sent filter while its latest error is shown.
            Dim sqlQueryUpdate As String = "Update  VExValuationInstruction " &
                                "Set" &
                                "		ErrorMessage=@ErrorMessage" &
                                "        ,LastUpdated=@LastUpdated " &
                                "Where" &
                                "	ClientRef=@ClientRef And" &
                                "		ID=@ID"

            Dim insertCommand As New System.Data.SqlClient.SqlCommand(sqlQueryUpdate)
            With insertCommand.Parameters
                .Add(New SqlParameter("@ClientRef", SqlDbType.VarChar, 50)).Value = ClientRef
                .Add(New SqlParameter("@ID", SqlDbType.VarChar, 50)).Value = ID
                .Add(New SqlParameter("@ErrorMessage", SqlDbType.NVarChar)).Value = ErrorMessage
                .Add(New SqlParameter("@LastUpdated", SqlDbType.DateTime)).Value = Now
            End With

            Return DataAccess.RunSQL(DataAccess.SqlCommandTextWithValues(insertCommand), mDbSetting)
        End Function


        '' Update the Xml of the valuation instruction
        Public Function ValuationInstruction_UpdateXml(ByVal ClientRef As String, ID As String, ByVal Xml As String) As Boolean
            AssertDBSetting()

            ' Bumping LastUpdated brings an edited instruction back into
            ' GetValuationInstructions_ByFilter's date range for the current day.
            Dim sqlQueryUpdate As String = "Update  VExValuationInstruction " &
                                "Set" &
                                "		Xml=@Xml" &
                                "        ,LastUpdated=@LastUpdated " &
                                "Where" &
                                "	ClientRef=@ClientRef And" &
                                "		ID=@ID"

            Dim insertCommand As New System.Data.SqlClient.SqlCommand(sqlQueryUpdate)
            With insertCommand.Parameters
                .Add(New SqlParameter("@ClientRef", SqlDbType.VarChar, 50)).Value = ClientRef
                .Add(New SqlParameter("@ID", SqlDbType.VarChar, 50)).Value = ID
                .Add(New SqlParameter("@Xml", SqlDbType.NVarChar)).Value = Xml
                .Add(New SqlParameter("@LastUpdated", SqlDbType.DateTime)).Value = Now
            End With

            Return DataAccess.RunSQL(DataAccess.SqlCommandTextWithValues(insertCommand), mDbSetting)
        End Function

        '' Check if a valuation instruction exists
        Public Function ValuationInstructionExists(ByVal ClientRef As String, ID As String) As Boolean
            ' Fetches the whole Xml to test for presence. VB's string = treats Nothing and an
            ' empty string alike, so a row with empty Xml counts as not existing, as does a scalar
            ' that comes back as Nothing.
            Return Not GetValuationInstructionXml(ClientRef, ID) = String.Empty
        End Function

        '' Retrieve a valuation instruction
        Public Function GetValuationInstructionXml(ByVal ClientRef As String, ID As String) As String
            AssertDBSetting()

            ' ClientRef plus ID is the key used by every instruction method, so at most the first
            ' value of any matching row is returned as the scalar.
            Dim sqlQuerySelect As String = "Select Xml From VExValuationInstruction " &
                                        "Where ClientRef=@ClientRef" &
                                          "   And ID=@ID"

            Dim selectCommand As New System.Data.SqlClient.SqlCommand(sqlQuerySelect)
            With selectCommand.Parameters
                .Add(New SqlParameter("@ClientRef", SqlDbType.VarChar, 50)).Value = ClientRef
                .Add(New SqlParameter("@ID", SqlDbType.VarChar, 50)).Value = ID
            End With

            Return CStr(DataAccess.RunSQLScalar(DataAccess.SqlCommandTextWithValues(selectCommand), mDbSetting))
        End Function

        '' Retrieve the error message of a valuation instruction
        Public Function GetValuationInstructionErrorMessage(ByVal ClientRef As String, ID As String) As String
            AssertDBSetting()

            ' Returns the placeholder for a NULL ErrorMessage, but returns an empty string after
            ' ValuationInstruction_SentOk has cleared the message.
            Dim sqlQuerySelect As String = "Select Coalesce(ErrorMessage,'No error recorded') From VExValuationInstruction " &
                                        "Where ClientRef=@ClientRef" &
                                          "   And ID=@ID"

            Dim selectCommand As New System.Data.SqlClient.SqlCommand(sqlQuerySelect)
            With selectCommand.Parameters
                .Add(New SqlParameter("@ClientRef", SqlDbType.VarChar, 50)).Value = ClientRef
                .Add(New SqlParameter("@ID", SqlDbType.VarChar, 50)).Value = ID
            End With

            Return CStr(DataAccess.RunSQLScalar(DataAccess.SqlCommandTextWithValues(selectCommand), mDbSetting))
        End Function

#End Region

    End Class


End Namespace
