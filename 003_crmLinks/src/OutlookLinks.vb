' Drives Outlook through the late-bound and early-bound application objects held by
' OutlookMonitor: it builds mails and appointments, stores sent mails against a client record, and
' synchronises diary rows with the default Outlook calendar. CreateEmail can tag the subject with
' a tracker ID, and SaveEmail, which runs for every sent item, parses that tag back to find the
' client the mail belongs to. SetUserRef has to be called before SetDBsetting and before any mail
' is sent, because both Client construction and the early exit in SaveEmail depend on m_UserRef.
' SyncronizeCalendar uses each row's RowState to decide whether to push changes to Outlook or pull
' Outlook edits back into the row.
Imports System.Text.RegularExpressions
Imports crmDBA
Imports Infragistics.Win.UltraWinSchedule

Public Class OutlookLinks
    Inherits OutlookMonitor

    ''' <summary>
    ''' User reference passed to every Client built here; SaveEmail does nothing while it is still
    ''' Nothing.
    ''' </summary>
    Private m_UserRef As String
    Private m_DBSetting As DataAccess.DBSetting
    ''' <summary>
    ''' Overwritten on every CreateEmail call with the values that call received.
    ''' </summary>
    Private trackerID As String
    Private taskID As String
    ''' <summary>
    ''' Used by SaveEmail as the case reference for a sent mail with no tracker tag, and reset to
    ''' empty after that one use.
    ''' </summary>
    Private _currentClientRef As String
    ''' <summary>
    ''' Filled by SetDBsetting with the client email addresses found for m_UserRef.
    ''' </summary>
    Private clients As DataSet

    ''' <summary>
    ''' A Nothing or empty Attach becomes a zero-length array, so the array overload adds no
    ''' attachments; "c:\a.doc" becomes a one-element array.
    ''' </summary>
    Public Sub CreateEmail(ByVal Recipient As String, ByVal Subject As String, ByVal Body As String, ByVal Attach As String, Optional ByVal ptrackerID As String = "", Optional ByVal ptaskID As String = "", Optional ByVal SendNow As Boolean = False)
        ' An upper bound of -1 gives an empty array rather than Nothing, so the array overload
        ' still receives an array to iterate.
        Dim attachments(-1) As String
        If Attach IsNot Nothing AndAlso Attach.Length > 0 Then
            Dim array(0) As String
            array(0) = Attach
            attachments = array
        End If

        CreateEmail(Recipient, Subject, Body, attachments, ptrackerID, ptaskID, SendNow)
    End Sub
    Public Sub CreateEmail(ByVal Recipient As String, ByVal Subject As String, ByVal Body As String, ByVal Attach() As String, Optional ByVal ptrackerID As String = "", Optional ByVal ptaskID As String = "", Optional ByVal SendNow As Boolean = False)
        taskID = ptaskID
        trackerID = ptrackerID
        ' SaveEmail reads this exact tag text back. For trackerID "57" the subject gains "
        ' [trackerID 57 *Please do not delete] ", and the ID starts 11 characters after
        ' "[trackerID", which is the offset SaveEmail uses, so the tag wording must not change.
        If trackerID <> "" Then
            Subject &= " [trackerID " & trackerID & " *Please do not delete] "
        End If

        Dim NewEmailBody As String
        Dim version As Integer
        ' The major version is the text before the first dot, so "12.0.4518" gives 12; any text
        ' that does not parse as an integer is treated as version 9.
        If Not Integer.TryParse(Me.OutlookVersion.Substring(0, Me.OutlookVersion.IndexOf(".")), version) Then
            version = 9
        End If

        ' Item type 0 in CreateItem is the Outlook mail item.
        Dim coEmail As Object = LateBoundOutlook.GetType.InvokeMember("CreateItem", Reflection.BindingFlags.InvokeMethod, Nothing, LateBoundOutlook, New Object() {0})

        Dim oldBody As String = Nothing
        If version > 9 Then
            ' Only above version 9 is the inspector opened and the prepared HTMLBody read, so that
            ' GetEmailBody can merge the new text into it; at version 9 or below oldBody stays
            ' Nothing.
            coEmail.GetType.InvokeMember("GetInspector", Reflection.BindingFlags.InvokeMethod, Nothing, coEmail, Nothing)
            Try
                oldBody = DirectCast(coEmail.GetType.InvokeMember("HTMLBody", Reflection.BindingFlags.GetProperty, Nothing, coEmail, Nothing), String)
            Catch ex As Exception
                ' Reading HTMLBody through reflection wraps the Outlook error, so the message is
                ' checked on the inner exception; "Operation aborted" ends the method quietly with
                ' no mail shown or sent, and any other error is rethrown.
                If ex.InnerException.Message.Contains("Operation aborted") Then
                    Return
                Else
                    Throw ex
                End If
            End Try
        End If

        coEmail.GetType.InvokeMember("To", Reflection.BindingFlags.SetProperty, Nothing, coEmail, New Object() {Recipient})
        coEmail.GetType.InvokeMember("Subject", Reflection.BindingFlags.SetProperty, Nothing, coEmail, New Object() {Subject})
        ' Without a prepared body, Body is used exactly as given, whether plain text or HTML.
        If Not oldBody Is Nothing Then
            NewEmailBody = GetEmailBody(oldBody, Body)
        Else
            NewEmailBody = Body
        End If
        coEmail.GetType.InvokeMember("HTMLBody", Reflection.BindingFlags.SetProperty, Nothing, coEmail, New Object() {NewEmailBody})

        ' Attachments are added by file path through the item's Attachments collection.
        If Not Attach Is Nothing Then
            Dim coAttachments = coEmail.GetType.InvokeMember("Attachments", Reflection.BindingFlags.GetProperty, Nothing, coEmail, Nothing)
            ' Empty paths are skipped, so an array holding "" adds nothing.
            For Each attachment As String In Attach
                If attachment.Length > 0 Then
                    coAttachments.GetType.InvokeMember("Add", Reflection.BindingFlags.InvokeMethod, Nothing, coAttachments, New Object() {attachment})
                End If
            Next
            coAttachments = Nothing
        End If

        ' Display(True) opens the mail modally for the user; Send dispatches it at once, which
        ' raises Outlook's ItemSend and so runs SaveEmail for this item.
        If SendNow = False Then
            coEmail.GetType.InvokeMember("Display", Reflection.BindingFlags.InvokeMethod, Nothing, coEmail, New Object() {True})
        Else
            coEmail.GetType.InvokeMember("Send", Reflection.BindingFlags.InvokeMethod, Nothing, coEmail, Nothing)
        End If

        coEmail = Nothing
    End Sub

    Public Sub CreateAppointment(ByVal StartTime As Date, ByVal Endtime As Date, ByVal Subject As String, ByVal Location As String)
        ' Item type 1 in CreateItem is the Outlook appointment item, which is opened modally after
        ' its fields are set.
        Dim coCalendar As Object = LateBoundOutlook.GetType.InvokeMember("CreateItem", Reflection.BindingFlags.InvokeMethod, Nothing, LateBoundOutlook, New Object() {1})
        With coCalendar
            .GetType.InvokeMember("Start", Reflection.BindingFlags.SetProperty, Nothing, coCalendar, New Object() {StartTime})
            .GetType.InvokeMember("Start", Reflection.BindingFlags.SetProperty, Nothing, coCalendar, New Object() {StartTime})
            .GetType.InvokeMember("End", Reflection.BindingFlags.SetProperty, Nothing, coCalendar, New Object() {Endtime})
            .GetType.InvokeMember("Subject", Reflection.BindingFlags.SetProperty, Nothing, coCalendar, New Object() {Subject})
            ' The appointment body is filled with the subject text, since there is no separate
            ' body parameter.
            .GetType.InvokeMember("Body", Reflection.BindingFlags.SetProperty, Nothing, coCalendar, New Object() {Subject})
            .GetType.InvokeMember("Location", Reflection.BindingFlags.SetProperty, Nothing, coCalendar, New Object() {Location})
            .GetType.InvokeMember("Display", Reflection.BindingFlags.InvokeMethod, Nothing, coCalendar, New Object() {True})
        End With
        coCalendar = Nothing
    End Sub

    Public Sub SetUserRef(ByVal ref As String)
        m_UserRef = ref
    End Sub
    ''' <summary>
    ''' Builds the Client with whatever m_UserRef holds at this moment, which is why SetUserRef
    ''' comes first.
    ''' </summary>
    Public Sub SetDBsetting(ByVal dbsetting As DataAccess.DBSetting)
        m_DBSetting = dbsetting
        Dim client As New Client(m_DBSetting, m_UserRef, "")
        clients = client.Search().GetClientEmailAdresses(m_UserRef)

    End Sub

    Private Property CurrentClientRef() As String
        Get
            Return _currentClientRef
        End Get
        Set(ByVal Value As String)
            _currentClientRef = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept in the registry through SaveSetting and GetSetting under "thekey"/"outlook"; a missing
    ''' or non-date value reads as 60 days before now.
    ''' </summary>
    Private Property LastEmailScanDate() As Date
        Get
            Dim val As String = GetSetting("thekey", "outlook", "LastEmailScanDate", "")
            If IsDate(val) Then
                Return Date.Parse(val)
            End If
            Return Date.Now.Subtract(New TimeSpan(60, 0, 0, 0))
        End Get
        Set(ByVal Value As Date)
            SaveSetting("thekey", "outlook", "LastEmailScanDate", Value.ToString)
        End Set
    End Property

    ''' <summary>
    ''' Runs once for every item Outlook is about to send, through the base class ItemSent event.
    ''' </summary>
    Private Sub SaveEmail(ByVal mailItem As Object) Handles MyBase.ItemSent
        Dim coEmail As Object = LateBoundOutlook.GetType.InvokeMember("CreateItem", Reflection.BindingFlags.InvokeMethod, Nothing, LateBoundOutlook, New Object() {0})
        Dim toemail As String
        Dim caseRef As String
        Dim prodId As String
        coEmail = mailItem
        'code here to save email item.
        Dim Subject As String
        Subject = coEmail.GetType.InvokeMember("Subject", Reflection.BindingFlags.GetProperty, Nothing, coEmail, Nothing).ToString
        ' Keeps the full original subject, tag included, so the "[Saved to key]" marker can be
        ' appended to it after a successful import.
        toemail = Subject
        If m_UserRef Is Nothing Then
            Return
        End If

        Dim client As New Client(m_DBSetting, m_UserRef, "")
        client.UserDataDS = New UserData
        ' IndexOf must be greater than 0, so a tag at the very start of the subject, as with an
        ' empty original subject, is not recognised and the mail falls to CurrentClientRef.
        If Subject.IndexOf("[trackerID") > 0 Then
            ' A subject containing "C/" anywhere takes a 20-character window starting 13
            ' characters past "[trackerID", just after "[trackerID C/", and cuts it at the last
            ' space inside that window; prodId stays Nothing on this path.
            If Subject.IndexOf("C/") > 0 Then
                caseRef = Subject.Substring(Subject.IndexOf("[trackerID") + 13, 20)
                caseRef = caseRef.Substring(0, caseRef.LastIndexOf(" ")).TrimEnd(New Char() {" "c})
            Else
                ' Otherwise the text from the ID start to the next space is a product ID, so
                ' "[trackerID 57 *Please" gives "57", which is looked up in clientproducts to find
                ' its ClientRef.
                prodId = Subject.Substring(Subject.IndexOf("[trackerID") + 11)
                prodId = prodId.Substring(0, prodId.IndexOf(" "))
                ' Apostrophes are doubled before the ID is placed inside the SQL string literal.
                Dim products As DataSet = client.GetSQLData("select * from clientproducts where ID = '" & prodId.Replace("'", "''") & "'", "")
                If products Is Nothing Then
                    caseRef = ""
                ElseIf products.Tables(0).Rows.Count > 0 Then
                    caseRef = products.Tables(0).Rows(0)("ClientRef").ToString
                Else
                    DataAccess.LogError("Failed to save email - product not found")
                End If
            End If
        Else
            caseRef = CurrentClientRef
            CurrentClientRef = ""
        End If
        ' In VB a Nothing string compares equal to "", so a product that was not found, a null
        ' DataSet and an empty CurrentClientRef all stop here.
        If caseRef = "" Then Return

        Dim index As Integer
        ' Mails already marked as saved are not imported a second time.
        index = Subject.IndexOf("[Saved to key]")
        If (index <> -1) Then
            Return
        End If
        ' The document title stored with the client is the subject without the tracker tag.
        If Subject.IndexOf("[trackerID") > 0 Then
            Subject = Subject.Substring(0, Subject.IndexOf("[trackerID"))
        End If
        ' The mail is written to one fixed file name in the temp folder, which each saved mail
        ' overwrites before ImportDoc reads it.
        coEmail.GetType.InvokeMember("SaveAs", Reflection.BindingFlags.InvokeMethod, Nothing, coEmail, New Object() {DataAccess.getTempFolder() & "test.msg"})
        ' Load, ImportDoc and Save run in order and each failure is logged; only when all three
        ' succeed is the subject marked.
        If client.Load(caseRef, "") Then
            If Not client.ImportDoc(DataAccess.getTempFolder() & "test.msg", Subject, prodId, "", False, Date.MinValue) Then
                DataAccess.LogError("Failed to save email")
            ElseIf Not client.Save(False, "", True) Then
                DataAccess.LogError("(Save email) Failed to save client")
            Else
                ' The marker is added to the original subject held in toemail, so a later call for
                ' the same item returns at the "[Saved to key]" check.
                coEmail.GetType.InvokeMember("Subject", Reflection.BindingFlags.SetProperty, Nothing, coEmail, New Object() {toemail & " [Saved to key]"})
            End If
        Else
            DataAccess.LogError("(Save email) Failed to load client")
        End If


        mailItem = Nothing
        client = Nothing
        coEmail = Nothing
    End Sub

    ''' <summary>
    ''' Merges new text into the body Outlook prepared: HTML text is placed in front of the whole
    ''' existing body, while plain text is placed just after the opening body tag.
    ''' </summary>
    Private Shared Function GetEmailBody(ByVal HtmlBody As String, ByVal Body As String) As String
        If ContainsHTMLMarkUp(Body) Then
            Return Body & HtmlBody
        Else
            ' The pattern needs a space after "body", and the greedy .* runs to the last ">" on
            ' the same line; for "<body lang=EN>" on its own line and Body "Hi" & vbCrLf & "Bob"
            ' the result starts "<body lang=EN>Hi<br>Bob<p />".
            Dim ht As Match
            ht = Regex.Match(HtmlBody.ToString, "<body .*>")
            Dim s As New System.Text.StringBuilder
            s.Append(ht.Value & Body.Replace(vbCrLf, "<br>") & "<p />")
            Return Regex.Replace(HtmlBody.ToString, "<body .*>", s.ToString)
        End If
    End Function
    ''' <summary>
    ''' Any angle-bracket pair holding at least one character counts as markup, so "&lt;b&gt;"
    ''' matches while "a &lt; b" does not.
    ''' </summary>
    Private Shared Function ContainsHTMLMarkUp(ByVal Value As String) As Boolean
        Return Regex.IsMatch(Value, "<[^>]+>")
    End Function

    ''' <summary>
    ''' Rows must still carry their RowState, and for modified or deleted rows their original
    ''' EntryId, because this method never accepts changes itself; entry IDs of newly created
    ''' Outlook items are written back into the rows.
    ''' </summary>
    Public Sub SyncronizeCalendar(ByVal diary As DiaryDataSet, ByVal appointments As AppointmentsCollection)

        ' Get the MAPI namespace.
        Dim nsp As Outlook.NameSpace
        ' Uses the early-bound Application from the base class, unlike the reflection calls used
        ' for mail.
        nsp = Olook.GetNamespace("MAPI")

        ' Get the calendar folder.
        ' Specifying no arguments returns a reference to this user's
        ' default calendar folder. To open the calendar folder of a 
        ' contact whose e-mail address is "ambrosia@contoso.com", 
        ' the statement would be:
        ' Set calFolder = ns.GetSharedDefaultFolder(Recipients.Add( _
        '     "ambrosia@contoso.com"), olFolderCalendar).Folder

        Dim calFolder As Outlook.MAPIFolder = nsp.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderCalendar)

        ' Get a reference to the items collection of the Calendar folder.
        Dim apptItems As Outlook.Items = calFolder.Items

        ' A row's position among the rows of diary.Appointments not marked Deleted is used as the
        ' binding list index of the same appointment, so both have to keep the same order.
        For Each drAppt As DiaryDataSet.AppointmentsRow In diary.Appointments.Rows

            ' Modified and deleted rows push to Outlook, added rows create Outlook items, and any
            ' other row either pulls Outlook edits or, with no entry ID yet, is created in
            ' Outlook.
            Select Case drAppt.RowState

                Case DataRowState.Modified, DataRowState.Deleted
                    Dim outlookAppointment As Outlook.AppointmentItem
                    Try
                        ' The original version is read because a deleted row has no current
                        ' values. A lookup failure skips this row, and later rows are still
                        ' synchronised in this pass.
                        outlookAppointment = nsp.GetItemFromID(CType(drAppt(diary.Appointments.EntryIdColumn.ColumnName, DataRowVersion.Original), String))
                    Catch ex As Exception
                        'the entry id may no longer exist or is invalid
                        Continue For
                    End Try

                    'it seems sometimes that entries can be duplicated now, if outlook did not save the entry id on a previous
                    'save, but will try again later and gets a new id that we don?t already have.  Hopefully the following is 
                    'good enough to deal with the issue.

                    Select Case drAppt.RowState
                        Case DataRowState.Deleted
                            ' A deleted row only removes the Outlook item that was found; nothing
                            ' else is touched.
                            If Not outlookAppointment Is Nothing Then
                                outlookAppointment.Delete()
                            End If

                        Case DataRowState.Modified

                            ' Subject, body, reminder and recurrence are always pushed, while
                            ' times and the all-day flag are pushed only for non-recurring items.
                            If Not outlookAppointment Is Nothing Then
                                outlookAppointment.Subject = drAppt.Subject
                                If Not drAppt.IsDescriptionNull Then
                                    outlookAppointment.Body = drAppt.Description
                                End If

                                'recurrance appointments dont seem to need the start and end times set, setting them seems to cause outlook
                                'to treat the appointment as an instance of the recurring appointment and is no longer recurring
                                If Not outlookAppointment.IsRecurring Then
                                    outlookAppointment.Start = drAppt.StartDateTime
                                    outlookAppointment.End = drAppt.EndDateTime
                                    outlookAppointment.AllDayEvent = drAppt.AllDayEvent
                                End If

                                ' Recurrence comes from the Appointment found at the row's binding
                                ' list index, since the row itself holds no recurrence data.
                                outlookAppointment.ReminderSet = drAppt.ReminderEnabled
                                outlookAppointment.ReminderMinutesBeforeStart = drAppt.ReminderInterval
                                SetAppointmentRecurrance(appointments.GetAppointmentFromBindingListIndex(ExchangeServer.GetBindingListIndex(diary.Appointments, drAppt)), outlookAppointment)

                                outlookAppointment.Save()
                            End If
                    End Select

                ' New rows are created in Outlook only when their Appointment still exists and is
                ' not removed.
                Case DataRowState.Added

                    'do not add the appointment if it has been removed from the appointments collection,
                    'it might simply have been moved to the deleted items list

                    Dim app As Appointment = appointments.GetAppointmentFromBindingListIndex(ExchangeServer.GetBindingListIndex(diary.Appointments, drAppt))
                    ' Only this row is skipped; later rows are still synchronised.
                    If app Is Nothing OrElse app.IsRemoved Then
                        Continue For
                    End If

                    'deal with the appointment being added
                    Dim outlookAppointment As Outlook.AppointmentItem
                    ' Items.Add on the calendar folder creates an appointment item there.
                    outlookAppointment = apptItems.Add()
                    outlookAppointment.Subject = drAppt.Subject
                    If Not drAppt.IsDescriptionNull Then
                        outlookAppointment.Body = drAppt.Description
                    End If
                    outlookAppointment.Start = drAppt.StartDateTime
                    outlookAppointment.End = drAppt.EndDateTime
                    outlookAppointment.AllDayEvent = drAppt.AllDayEvent
                    outlookAppointment.ReminderSet = drAppt.ReminderEnabled
                    outlookAppointment.ReminderMinutesBeforeStart = drAppt.ReminderInterval
                    SetAppointmentRecurrance(app, outlookAppointment)
                    outlookAppointment.Save()
                    ' The EntryID is read only after Save, and storing it lets later passes find
                    ' this item instead of creating another.
                    drAppt.EntryId = outlookAppointment.EntryID

                ' Unchanged rows pull changes from Outlook, or are created there when they have no
                ' entry ID yet.
                Case Else

                    'this branch must be the unchanged rows, added or deleted rows will not be detached

                    'first see if the entry ID is still present in outlook

                    Dim outlookAppointment As Outlook.AppointmentItem
                    outlookAppointment = Nothing
                    ' An empty EntryId means the row has never been saved to Outlook.
                    If drAppt.EntryId.Length > 0 Then
                        Try
                            ' A failed lookup is swallowed and leaves outlookAppointment Nothing,
                            ' so the row is left as it is.
                            outlookAppointment = nsp.GetItemFromID(drAppt.EntryId) ' Bind to myAppointment.
                        Catch ex As Exception
                        End Try

                        If Not outlookAppointment Is Nothing Then
                            ' Outlook wins on every compared field; each assignment makes the row
                            ' Modified, so the next pass pushes the same values back to Outlook.
                            If String.Compare(outlookAppointment.Subject, drAppt.Subject, False) <> 0 Then
                                'the appointment has been edited in outlook
                                drAppt.Subject = outlookAppointment.Subject
                            End If

                            ' The description is updated when a non-null description differs from
                            ' the Outlook body, or when it is null and Outlook holds non-empty
                            ' body text.
                            If (drAppt.IsDescriptionNull = False AndAlso String.Compare(outlookAppointment.Body, drAppt.Description, False) <> 0) _
                                OrElse (drAppt.IsDescriptionNull AndAlso outlookAppointment.Body IsNot Nothing AndAlso outlookAppointment.Body.Length > 0) Then
                                'the appointment has been edited in outlook
                                drAppt.Description = outlookAppointment.Body
                            End If

                            If outlookAppointment.Start <> drAppt.StartDateTime Then
                                'the appointment has been edited in outlook
                                drAppt.StartDateTime = outlookAppointment.Start
                            End If

                            If outlookAppointment.End <> drAppt.EndDateTime Then
                                'the appointment has been edited in outlook
                                drAppt.EndDateTime = outlookAppointment.End
                            End If

                            If outlookAppointment.AllDayEvent <> drAppt.AllDayEvent Then
                                'the appointment has been edited in outlook
                                drAppt.AllDayEvent = outlookAppointment.AllDayEvent
                            End If

                            If outlookAppointment.ReminderSet <> drAppt.ReminderEnabled Then
                                'the appointment has been edited in outlook
                                drAppt.ReminderEnabled = outlookAppointment.ReminderSet
                            End If

                            If outlookAppointment.ReminderMinutesBeforeStart <> drAppt.ReminderInterval Then
                                'the appointment has been edited in outlook
                                drAppt.ReminderInterval = outlookAppointment.ReminderMinutesBeforeStart
                            End If
                        End If

                    Else

                        'do not add the appointment if it has been removed from the appointments collection,
                        'it might simply have been moved to the deleted items list

                        Dim app As Appointment = appointments.GetAppointmentFromBindingListIndex(ExchangeServer.GetBindingListIndex(diary.Appointments, drAppt))
                        ' Rows whose Appointment is missing or removed are skipped rather than
                        ' created in Outlook.
                        If app Is Nothing OrElse app.IsRemoved Then
                            Continue For
                        End If

                        'No entry Id means the appointment has not been saved yet, and does not exist in outlook
                        outlookAppointment = apptItems.Add()
                        outlookAppointment.Subject = drAppt.Subject
                        If Not drAppt.IsDescriptionNull Then
                            outlookAppointment.Body = drAppt.Description
                        End If
                        outlookAppointment.Start = drAppt.StartDateTime
                        outlookAppointment.End = drAppt.EndDateTime
                        outlookAppointment.AllDayEvent = drAppt.AllDayEvent
                        outlookAppointment.ReminderSet = drAppt.ReminderEnabled
                        outlookAppointment.ReminderMinutesBeforeStart = drAppt.ReminderInterval
                        SetAppointmentRecurrance(app, outlookAppointment)
                        outlookAppointment.Save()
                        ' Setting EntryId on an unchanged row makes it Modified, so the next pass
                        ' updates this item instead of adding it again.
                        drAppt.EntryId = outlookAppointment.EntryID

                    End If
            End Select

        Next

    End Sub


    ''' <summary>
    ''' Copies recurrence from the scheduler appointment to the Outlook item; with no recurrence it
    ''' returns before GetRecurrencePattern, which in Outlook turns an item into a recurring one.
    ''' </summary>
    Private Shared Sub SetAppointmentRecurrance(ByVal fromAppointment As Appointment, ByVal toAppointment As Outlook.AppointmentItem)
        If fromAppointment.Recurrence Is Nothing Then
            Return
        End If
        ' Range dates, frequency and end-date flag are copied; daily, weekly, monthly and yearly
        ' are the only frequencies mapped.
        Dim outlookPattern As Outlook.RecurrencePattern = toAppointment.GetRecurrencePattern

        outlookPattern.PatternStartDate = fromAppointment.Recurrence.RangeStartDate
        outlookPattern.PatternEndDate = fromAppointment.Recurrence.RangeEndDate
        ' Any other frequency leaves the Outlook recurrence type as it already was.
        If fromAppointment.Recurrence.PatternFrequency = RecurrencePatternFrequency.Daily Then
            outlookPattern.RecurrenceType = Outlook.OlRecurrenceType.olRecursDaily
        ElseIf fromAppointment.Recurrence.PatternFrequency = RecurrencePatternFrequency.Monthly Then
            outlookPattern.RecurrenceType = Outlook.OlRecurrenceType.olRecursMonthly
        ElseIf fromAppointment.Recurrence.PatternFrequency = RecurrencePatternFrequency.Weekly Then
            outlookPattern.RecurrenceType = Outlook.OlRecurrenceType.olRecursWeekly
        ElseIf fromAppointment.Recurrence.PatternFrequency = RecurrencePatternFrequency.Yearly Then
            outlookPattern.RecurrenceType = Outlook.OlRecurrenceType.olRecursYearly
        End If
        ' NoEndDate becomes True only for the NoEndDate range limit; every other limit sets it
        ' False.
        outlookPattern.NoEndDate = fromAppointment.Recurrence.RangeLimit = RecurrenceRangeLimit.NoEndDate
    End Sub
    ''' <summary>
    ''' Reverse direction, from the Outlook item to the scheduler appointment, creating an
    ''' AppointmentRecurrence when the appointment has none.
    ''' </summary>
    Private Shared Sub SetAppointmentRecurrance(ByVal fromAppointment As Outlook.AppointmentItem, ByVal toAppointment As Appointment)
        Dim outlookPattern As Outlook.RecurrencePattern = fromAppointment.GetRecurrencePattern
        ' After this step the appointment has a Recurrence, which every following line reads.
        If Not outlookPattern Is Nothing AndAlso toAppointment.Recurrence Is Nothing Then
            toAppointment.Recurrence = New AppointmentRecurrence
        End If

        ' Each value is assigned only when it differs, so matching properties are left untouched.
        If outlookPattern.PatternStartDate <> toAppointment.Recurrence.RangeStartDate Then
            toAppointment.Recurrence.RangeStartDate = outlookPattern.PatternStartDate
        End If
        If outlookPattern.PatternEndDate <> toAppointment.Recurrence.RangeEndDate Then
            toAppointment.Recurrence.RangeEndDate = outlookPattern.PatternEndDate
        End If
        Select Case outlookPattern.RecurrenceType
            Case Outlook.OlRecurrenceType.olRecursDaily
                If toAppointment.Recurrence.PatternFrequency <> RecurrencePatternFrequency.Daily Then
                    toAppointment.Recurrence.PatternFrequency = RecurrencePatternFrequency.Daily
                End If
            Case Outlook.OlRecurrenceType.olRecursMonthly
                If toAppointment.Recurrence.PatternFrequency <> RecurrencePatternFrequency.Monthly Then
                    toAppointment.Recurrence.PatternFrequency = RecurrencePatternFrequency.Monthly
                End If
            Case Outlook.OlRecurrenceType.olRecursWeekly
                If toAppointment.Recurrence.PatternFrequency <> RecurrencePatternFrequency.Weekly Then
                    toAppointment.Recurrence.PatternFrequency = RecurrencePatternFrequency.Weekly
                End If
            Case Outlook.OlRecurrenceType.olRecursYearly
                If toAppointment.Recurrence.PatternFrequency <> RecurrencePatternFrequency.Yearly Then
                    toAppointment.Recurrence.PatternFrequency = RecurrencePatternFrequency.Yearly
                End If
        End Select

        ' Outlook's no-end flag maps to the NoEndDate limit, and an Outlook pattern with an end
        ' maps to EndDate, whatever limit the appointment held before.
        Dim bOutlookNoEnd As Boolean = (outlookPattern.NoEndDate)
        Dim bMyNoEnd As Boolean = (toAppointment.Recurrence.RangeLimit = RecurrenceRangeLimit.NoEndDate)

        If bOutlookNoEnd <> bMyNoEnd Then
            If outlookPattern.NoEndDate = True Then
                toAppointment.Recurrence.RangeLimit = RecurrenceRangeLimit.NoEndDate
            Else
                toAppointment.Recurrence.RangeLimit = RecurrenceRangeLimit.EndDate
            End If
        End If
    End Sub
End Class
