' Syncs an Exchange mailbox calendar with the Appointments table of a diary DataSet over WebDAV,
' and checks whether a mailbox can be reached. SyncronizeCalendar works one way per call. An empty
' table is filled by a single search of the calendar. A table that already has rows has its
' pending Added, Modified and Deleted changes pushed to Exchange. Rows are matched to Exchange
' items by Href, and to the schedule control's appointments by GetBindingListIndex. Mailbox and
' NetworkCredential must be set before either public method is called. Errors and timings are
' appended to a per-day text file beside the application.
Imports Independentsoft.Webdav.Exchange
Imports Independentsoft.Webdav.Exchange.Sql
Imports Independentsoft.Webdav.Exchange.Properties
Imports crmDBA.DiaryDataSet
Imports System.Net
Imports System.IO

Public Class ExchangeServer

    ''' <summary>
    ''' Credential handed to every WebdavSession this class opens; SyncronizeCalendar refuses to run
    ''' while it is Nothing.
    ''' </summary>
    Private _credential As NetworkCredential
    ''' <summary>
    ''' Mailbox name given to the session as UserMailbox; it also appears in every message and log
    ''' line.
    ''' </summary>
    Private _mailbox As String
    ''' <summary>
    ''' Set only by the constructor; used only when a modified key appointment is rewritten to
    ''' Exchange, as that item's ReminderSet.
    ''' </summary>
    Private _EnableReminders As Boolean

    Public Property NetworkCredential() As NetworkCredential
        Get
            Return _credential
        End Get
        Set(ByVal Value As NetworkCredential)
            _credential = Value
        End Set
    End Property

    Public Property Mailbox() As String
        Get
            Return _mailbox
        End Get
        Set(ByVal Value As String)
            _mailbox = Value
        End Set
    End Property

    Public Shared Function Debug() As Boolean
        ' Reads DebugExchange from the Visual Basic registry settings under "thekey"/"Links",
        ' defaulting to "False"; Boolean.Parse throws if the stored text is not True or False, so
        ' bad registry data stops the caller.
        Return Boolean.Parse(GetSetting("thekey", "Links", "DebugExchange", "False"))
    End Function


    Public Sub SyncronizeCalendar(ByVal diary As crmDBA.DiaryDataSet, ByVal appointments As Infragistics.Win.UltraWinSchedule.AppointmentsCollection)

        ' Guard runs before any session is built, so no network call is made without both values.
        If Mailbox Is Nothing OrElse NetworkCredential Is Nothing Then
            crmDBA.DataAccess.MsgBox("No Mailbox or NetworkCredential", MsgBoxStyle.Information, "The Key")
            Exit Sub
        End If

        ' Every call builds a fresh session and Resource; nothing from an earlier sync is reused.
        Dim exchangeSession As WebdavSession = New WebdavSession(NetworkCredential)
        Dim exchangePointer As Resource
        Dim start As DateTime

        'setup mailbox
        exchangeSession.UserMailbox = Mailbox

        ' The proxy is applied before the Resource is created, so every request made through
        ' exchangePointer uses it.
        If crmDBA.Proxy.ProxyEnabled Then exchangeSession.Proxy = crmDBA.Proxy.GetProxy

        ' exchangePointer carries out every search, delete and create in this method, all against
        ' the mailbox set above.
        exchangePointer = New Resource(exchangeSession)

        ' An empty table means a first load: everything is read from Exchange and nothing is
        ' written. Otherwise only local pending changes are sent, and Exchange is not re-read in
        ' that call.
        If Not diary.Appointments.Rows.Count > 0 Then
            'if no appointments just read from exchange

            If Debug() Then
                crmDBA.DataAccess.MsgBox("Read " & Mailbox, MsgBoxStyle.Information, "The Key")
            End If

            ' start feeds the elapsed time in the debug message at the end of the method, in both
            ' branches.
            start = Now

            Dim readQueryStart As DateTime = Now


            'Retrieve specific properties

            Dim properties(14) As PropertyName


            ' Fifteen property names are requested, indexes 0 to 14. Entries 8 to 14 are custom
            ' properties in the "TheKey:" namespace, written back by CreateItem in the update
            ' branch.
            properties(0) = ItemProperty.ContentClass

            properties(1) = AppointmentProperty.StartDate
            properties(2) = AppointmentProperty.EndDate

            properties(3) = ItemProperty.Subject
            properties(4) = ItemProperty.Body

            properties(5) = AppointmentProperty.AllDayEvent

            properties(6) = AppointmentProperty.ReminderSet
            properties(7) = AppointmentProperty.ReminderOffset


            properties(8) = New PropertyName("ClientRef", "TheKey:")
            properties(9) = New PropertyName("AllProperties", "TheKey:")
            properties(10) = New PropertyName("UID", "TheKey:")
            properties(11) = New PropertyName("ProductId", "TheKey:")
            properties(12) = New PropertyName("UserRef", "TheKey:")

            properties(13) = New PropertyName("ContactHistoryUID", "TheKey:")
            properties(14) = New PropertyName("KeyAppointment", "TheKey:")


            'create the select representing all properties I want to see
            Dim mySelect As [Select] = New [Select](properties)
            Dim myFrom As [From]

            'Get the restricted query
            Try
                ' Opening the calendar folder can throw, for example when the mailbox is missing
                ' or the credential is refused; the method then reports, logs and leaves the table
                ' untouched.
                myFrom = New [From](exchangePointer.Mailbox.Calendar)
            Catch ex As Exception
                Dim err As String = "Unable to read appointments data for " & Mailbox & vbCrLf & ex.Message
                crmDBA.DataAccess.MsgBox(err, MsgBoxStyle.Information, "The Key")
                WriteToLog(err)
                Exit Sub
            End Try

            Dim myWhere As Where = New Where
            Dim myCondition As Condition
            Dim myCondition2 As Condition
            Dim myCondition3 As Condition
            Dim myCondition4 As Condition
            ' Today is midnight of the current date, so an appointment starting earlier today
            ' satisfies myCondition2 and not myCondition3.
            myCondition = New Condition(ItemProperty.ContentClass, [Operator].Equals, ContentClassType.Appointment)
            myCondition2 = New Condition(AppointmentProperty.StartDate, [Operator].GreaterThanOrEqual, Today)

            myCondition3 = New Condition(AppointmentProperty.StartDate, [Operator].LessThan, Today)

            ' Custom properties can be used in conditions through the same PropertyName objects
            ' placed in the select list.
            myCondition4 = New Condition(properties(13), [Operator].Equals, String.Empty) 'contacthistory
            Dim myCondition5 As Condition = New Condition(properties(14), [Operator].Equals, "True") 'keyappointment


            ' Conditions are added flat, with no brackets. Under the usual SQL precedence, where
            ' And binds before Or, this reads as appointments starting today or later, or past
            ' appointments whose ContactHistoryUID is empty and whose KeyAppointment is "True".
            myWhere.Add(myCondition)
            myWhere.Add(LogicalOperator.And)
            myWhere.Add(myCondition2)

            myWhere.Add(LogicalOperator.Or)
            myWhere.Add(myCondition)
            myWhere.Add(LogicalOperator.And)
            myWhere.Add(myCondition3)

            myWhere.Add(LogicalOperator.And)
            myWhere.Add(myCondition4)
            myWhere.Add(LogicalOperator.And)
            myWhere.Add(myCondition5)

            'Create the SQLQuery
            Dim mySqlQuery As SqlQuery = New SqlQuery(mySelect, myFrom, myWhere)

            'Synchronous way
            Dim myResults As MultiStatus = exchangePointer.Search(mySqlQuery)
            ' SearchResult turns the MultiStatus response into one record per matching item, each
            ' with the properties returned for it.
            Dim mySearchResult As SearchResult = New SearchResult(myResults)

            Dim records As SearchResultRecord()
            records = mySearchResult.Record

            Dim endQuery As DateTime = Now
            Dim readStart As DateTime = Now
            ' Each record becomes one new row. If the search matched nothing, the loop does not
            ' run and the table stays empty.
            For i As Integer = 0 To records.Length - 1

                Dim properties2 As Independentsoft.Webdav.Exchange.Property() = records(i).Property
                Dim clientRef As Independentsoft.Webdav.Exchange.Property
                Dim allProperties As Independentsoft.Webdav.Exchange.Property
                Dim productID As Independentsoft.Webdav.Exchange.Property
                Dim userRef As Independentsoft.Webdav.Exchange.Property
                Dim keyAppointment As Independentsoft.Webdav.Exchange.Property


                ' The row is only filled here; it joins the table at AddAppointmentsRow below, so
                ' a conversion that throws before then leaves the table without that row.
                Dim diaryRow As AppointmentsRow = diary.Appointments.NewAppointmentsRow

                Dim Subject As Independentsoft.Webdav.Exchange.Property
                ' Lookups go by property name without namespace and ignore case, through
                ' FindAppointmentProperty; a property the server did not return comes back as
                ' Nothing.
                Subject = FindAppointmentProperty("subject", properties2)
                Dim Body As Independentsoft.Webdav.Exchange.Property
                Body = FindAppointmentProperty("x1000001e", properties2)
                Dim startDateTime As Independentsoft.Webdav.Exchange.Property
                startDateTime = FindAppointmentProperty("dtstart", properties2)
                Dim endDateTime As Independentsoft.Webdav.Exchange.Property
                endDateTime = FindAppointmentProperty("dtend", properties2)
                Dim allDayEvent As Independentsoft.Webdav.Exchange.Property
                allDayEvent = FindAppointmentProperty("alldayevent", properties2)
                Dim UID As Independentsoft.Webdav.Exchange.Property
                ' UID is looked up again further down under the name "UID", and that later result
                ' replaces this one.
                UID = FindAppointmentProperty("0x8503", properties2)
                Dim reminderOffset As Independentsoft.Webdav.Exchange.Property
                reminderOffset = FindAppointmentProperty("reminderoffset", properties2)


                ' When a property is absent or has no value, the column is left as the new row's
                ' default.
                If Subject IsNot Nothing AndAlso Subject.Value IsNot Nothing Then
                    diaryRow.Subject = Subject.Value
                End If

                If Body IsNot Nothing AndAlso Body.Value IsNot Nothing Then
                    diaryRow.Description = Body.Value
                End If

                If startDateTime IsNot Nothing AndAlso startDateTime.Value IsNot Nothing AndAlso startDateTime.Value.Length > 0 Then
                    ' CDate parses the server text using the current culture's date rules; text it
                    ' cannot parse throws and ends the sync.
                    diaryRow.StartDateTime = CDate(startDateTime.Value)
                End If

                If allDayEvent IsNot Nothing AndAlso allDayEvent.Value IsNot Nothing AndAlso allDayEvent.Value.Length > 0 Then
                    ' CBool accepts "True"/"False" text or numeric text such as "1" and "0".
                    diaryRow.AllDayEvent = CBool(allDayEvent.Value)
                End If

                If endDateTime IsNot Nothing AndAlso endDateTime.Value IsNot Nothing AndAlso endDateTime.Value.Length > 0 Then
                    diaryRow.EndDateTime = CDate(endDateTime.Value)
                End If

                ' An all-day end at midnight is moved back into the same day; for example, an
                ' all-day event from 09:00... read as ending 00:00 next day becomes 23:59 on its
                ' own day.
                If diaryRow.AllDayEvent = True Then
                    diaryRow.EndDateTime = diaryRow.EndDateTime.AddMinutes(-1)
                End If

                ' Reminder values from Exchange are requested but not copied; every row loaded
                ' here starts with reminders off.
                diaryRow.ReminderEnabled = False
                diaryRow.ReminderInterval = 0

                ' The item address is stored as Href, which the update branch later uses as the
                ' only key for deleting or replacing the Exchange item.
                diaryRow.Href = records(i).Address

                clientRef = FindAppointmentProperty("ClientRef", properties2)
                allProperties = FindAppointmentProperty("AllProperties", properties2)

                UID = FindAppointmentProperty("UID", properties2)
                productID = FindAppointmentProperty("ProductId", properties2)
                userRef = FindAppointmentProperty("UserRef", properties2)

                Dim contactHistory As Independentsoft.Webdav.Exchange.Property = FindAppointmentProperty("ContactHistoryUID", properties2)
                ' A missing ContactHistoryUID is stored as an empty string rather than left unset.
                If contactHistory IsNot Nothing AndAlso contactHistory.Value IsNot Nothing Then
                    diaryRow.ContactHistoryUID = contactHistory.Value
                Else
                    diaryRow.ContactHistoryUID = String.Empty
                End If

                keyAppointment = FindAppointmentProperty("KeyAppointment", properties2)
                ' The comparison ignores case, so "true" also counts; a Nothing value does not
                ' compare equal, so a missing value gives False.
                If keyAppointment IsNot Nothing AndAlso String.Compare(keyAppointment.Value, "True", True) = 0 Then
                    diaryRow.KeyAppointment = True
                Else
                    diaryRow.KeyAppointment = False
                End If

                If Not clientRef Is Nothing Then
                    diaryRow.ClientRef = clientRef.Value
                Else
                    diaryRow.ClientRef = String.Empty
                End If

                ' AllProperties travels as Base64 text; text that is not valid Base64 is skipped
                ' without notice, leaving the column unset.
                If Not allProperties Is Nothing AndAlso allProperties.Value IsNot Nothing AndAlso allProperties.Value.Length > 0 Then
                    Try
                        diaryRow.AllProperties = Convert.FromBase64String(allProperties.Value)
                    Catch ex As Exception
                    End Try
                End If

                If Not UID Is Nothing Then
                    diaryRow.UID = UID.Value
                End If

                If Not productID Is Nothing Then
                    diaryRow.ProductId = productID.Value
                Else
                    diaryRow.ProductId = String.Empty
                End If


                ' UserRef is only set when non-empty, unlike ClientRef and ProductId, which fall
                ' back to an empty string.
                If Not userRef Is Nothing AndAlso userRef.Value IsNot Nothing AndAlso userRef.Value.Length > 0 Then
                    diaryRow.UserRef = userRef.Value
                End If


                ' Rows added here count as Added until the AcceptChanges at the end of the method
                ' turns them Unchanged, so they are not sent back to Exchange.
                diary.Appointments.AddAppointmentsRow(diaryRow)

            Next
            Dim readEnd As DateTime = Now


            ' The log name is "ExchangeTimings" plus the short date with slashes stripped; the
            ' file is opened for appending, so each day's runs collect in one file.
            Using sw As New StreamWriter(My.Application.Info.DirectoryPath & "\ExchangeTimings" & Now.ToShortDateString.Replace("/", String.Empty) & ".txt", True)

                sw.WriteLine("Action: Record Retrieval from Exchange " & Mailbox)
                sw.WriteLine("Time: " & readStart.ToShortTimeString)
                ' Query time spans from building the select to receiving results, and processing
                ' time covers only the row loop.
                sw.WriteLine("Time taken to run query: " & endQuery.Subtract(readQueryStart).TotalSeconds.ToString & " seconds")
                sw.WriteLine("Total records retrieved: " & records.Length.ToString)
                sw.WriteLine("Time taken to process records: " & readEnd.Subtract(readStart).TotalSeconds.ToString & " seconds")
                sw.WriteLine()

            End Using

        Else

            ' The counters only feed the summary log after the loop; they do not affect what is
            ' sent.
            Dim startUpdate As DateTime = Now

            Dim recordUpdates As Integer = 0
            Dim recordInserts As Integer = 0
            Dim recordDeletes As Integer = 0

            If Debug() Then
                crmDBA.DataAccess.MsgBox("Starting Update for " & Mailbox, MsgBoxStyle.Information, "The Key")
            End If

            start = Now

            Dim response As MultiStatus

            '-----------------------------------------------
            ' Loop through diary records and action changes
            '-----------------------------------------------

            For Each diaryRow As AppointmentsRow In diary.Appointments.Rows

                ' Unchanged rows match no case and are skipped.
                Select Case diaryRow.RowState

                    Case DataRowState.Deleted, DataRowState.Modified
                        '---------------------------------------------------
                        ' ACTIONS TAKEN FOR ROW WHEN STATUS IS DELETED 
                        '---------------------------------------------------

                        'Using href to delete properly because Subject may have changed
                        Dim href As String
                        ' The Original version is read because a Deleted row has no current
                        ' values, and for a Modified row it holds the Href of the item still on
                        ' the server.
                        href = diaryRow(diary.Appointments.HrefColumn.ColumnName, DataRowVersion.Original)

                        Select Case diaryRow.RowState
                            Case DataRowState.Deleted
                                ' A delete is counted whatever Delete returns.
                                exchangePointer.Delete(href)
                                recordDeletes += 1
                            Case DataRowState.Modified

                                ' Modified rows whose KeyAppointment is False are not sent to
                                ' Exchange, yet the final AcceptChanges still marks them
                                ' Unchanged.
                                If diaryRow.KeyAppointment Then

                                    Dim props As String = String.Empty
                                    Dim cl As DataColumn
                                    Dim previousValue As String

                                    Dim afternewValue As String

                                    ' Each column's original and current values are compared as
                                    ' text, and every difference is added to the log entry as
                                    ' "Name - old => new".
                                    For Each cl In diary.Appointments.Columns

                                        Try
                                            previousValue = Convert.ToString(diaryRow.Item(cl, DataRowVersion.Original))
                                        Catch ex As Exception

                                        End Try

                                        Try
                                            afternewValue = Convert.ToString(diaryRow.Item(cl))
                                        Catch ex As Exception

                                        End Try


                                        If previousValue <> afternewValue Then
                                            props &= cl.ColumnName & " - " & previousValue & " => " & afternewValue & vbCrLf
                                        End If

                                    Next

                                    Using sw As New StreamWriter(My.Application.Info.DirectoryPath & "\ExchangeTimings" & Now.ToShortDateString.Replace("/", String.Empty) & ".txt", True)

                                        sw.WriteLine("Action: Write to Exchange " & Mailbox)
                                        sw.WriteLine(props)
                                        sw.WriteLine()

                                    End Using

                                    ' An update is a delete followed by a create, so the item gets
                                    ' a new address; nothing is created when the delete fails.
                                    If exchangePointer.Delete(href) Then
                                        ' The schedule control indexes its binding list without
                                        ' Deleted rows, which GetBindingListIndex accounts for
                                        ' when looking up the control's appointment.
                                        Dim appointment As Infragistics.Win.UltraWinSchedule.Appointment = appointments.GetAppointmentFromBindingListIndex(GetBindingListIndex(diary.Appointments, diaryRow))

                                        ' If the control no longer holds the appointment, the old
                                        ' item stays deleted and the change counts as a delete. If
                                        ' no appointment is found at all, the item is still
                                        ' recreated.
                                        If appointment Is Nothing OrElse Not appointment.IsRemoved Then

                                            Dim tappointment As Independentsoft.Webdav.Exchange.ContentClass.Appointment = New Independentsoft.Webdav.Exchange.ContentClass.Appointment
                                            Dim properties(6) As Independentsoft.Webdav.Exchange.Property

                                            tappointment.Subject = diaryRow.Subject

                                            If Not diaryRow.IsDescriptionNull Then tappointment.Body = diaryRow.Description
                                            tappointment.StartDate = diaryRow.StartDateTime
                                            tappointment.EndDate = diaryRow.EndDateTime
                                            tappointment.AllDayEvent = diaryRow.AllDayEvent


                                            ' set up reminder

                                            tappointment.ReminderSet = _EnableReminders


                                            tappointment.ReminderOffset = 900L
                                            '900 = 15 minutes


                                            tappointment.MeetingStatus = MeetingStatus.Confirmed


                                            ' set up recurring
                                            tappointment.IsRecurring = False

                                            'set up key properties
                                            properties(0) = New Independentsoft.Webdav.Exchange.Property("ClientRef", "TheKey:", diaryRow.ClientRef)

                                            ' A null AllProperties is sent as empty text; the read
                                            ' branch skips empty text, so the column comes back
                                            ' unset.
                                            If diaryRow.IsAllPropertiesNull Then
                                                properties(1) = New Independentsoft.Webdav.Exchange.Property("AllProperties", "TheKey:", "")
                                            Else
                                                properties(1) = New Independentsoft.Webdav.Exchange.Property("AllProperties", "TheKey:", Convert.ToBase64String(diaryRow.AllProperties))
                                            End If

                                            properties(2) = New Independentsoft.Webdav.Exchange.Property("UID", "TheKey:", diaryRow.UID)
                                            properties(3) = New Independentsoft.Webdav.Exchange.Property("ProductId", "TheKey:", diaryRow.ProductId)
                                            properties(4) = New Independentsoft.Webdav.Exchange.Property("UserRef", "TheKey:", diaryRow.UserRef)

                                            ' KeyAppointment is always written as "True", which
                                            ' lets the read filter pick up past appointments
                                            ' created through this class.
                                            properties(5) = New Independentsoft.Webdav.Exchange.Property("KeyAppointment", "TheKey:", "True")
                                            properties(6) = New Independentsoft.Webdav.Exchange.Property("ContactHistoryUID", "TheKey:", diaryRow.ContactHistoryUID)

                                            Try
                                                ' By this point the old item is already deleted. On
                                                ' failure, Exit Sub skips AcceptChanges, so rows
                                                ' keep their pending state, except added rows
                                                ' already created in this pass.
                                                response = exchangePointer.CreateItem(tappointment, properties)
                                            Catch ex As Exception
                                                Dim err As String = "Unable to update appointment for " & Mailbox & vbCrLf & ex.Message
                                                crmDBA.DataAccess.MsgBox(err, MsgBoxStyle.Information, "The Key")
                                                WriteToLog(err)
                                                Exit Sub
                                            End Try

                                            'set up Href
                                            diaryRow.Href = response.Response(0).HRef

                                            recordUpdates += 1
                                        Else
                                            recordDeletes += 1
                                        End If

                                    Else
                                        ' After a failed delete the row is left as it is, but the
                                        ' final AcceptChanges still marks it Unchanged.
                                        Dim err As String = "Delete failed, appointment update not completed for " & Mailbox
                                        crmDBA.DataAccess.MsgBox(err, MsgBoxStyle.Information, "The Key")
                                        WriteToLog(err)

                                    End If

                                End If

                        End Select

                    Case DataRowState.Added
                        '---------------------------------------------------
                        ' ACTIONS TAKEN FOR ROW WHEN STATUS IS ADDED
                        '---------------------------------------------------

                        Dim appointment As Infragistics.Win.UltraWinSchedule.Appointment = appointments.GetAppointmentFromBindingListIndex(GetBindingListIndex(diary.Appointments, diaryRow))

                        'Added an extra check as at times deleted appointments are being marked as added
                        If Not appointment Is Nothing AndAlso Not appointment.IsRemoved Then

                            Dim tappointment As Independentsoft.Webdav.Exchange.ContentClass.Appointment = New Independentsoft.Webdav.Exchange.ContentClass.Appointment
                            Dim properties(6) As Independentsoft.Webdav.Exchange.Property

                            ' set up appointment information
                            tappointment.Subject = diaryRow.Subject
                            If Not diaryRow.IsDescriptionNull Then tappointment.Body = diaryRow.Description
                            tappointment.StartDate = diaryRow.StartDateTime
                            tappointment.EndDate = diaryRow.EndDateTime
                            tappointment.AllDayEvent = diaryRow.AllDayEvent

                            ' set up reminder
                            tappointment.ReminderSet = False

                            ' New items always have reminders off, whatever _EnableReminders
                            ' holds; only rewritten modified items use it.
                            tappointment.ReminderOffset = 0L

                            tappointment.MeetingStatus = MeetingStatus.Confirmed

                            ' set up recurring
                            tappointment.IsRecurring = False

                            'set up key properties
                            properties(0) = New Independentsoft.Webdav.Exchange.Property("ClientRef", "TheKey:", diaryRow.ClientRef)

                            If diaryRow.IsAllPropertiesNull Then
                                properties(1) = New Independentsoft.Webdav.Exchange.Property("AllProperties", "TheKey:", "")
                            Else
                                properties(1) = New Independentsoft.Webdav.Exchange.Property("AllProperties", "TheKey:", Convert.ToBase64String(diaryRow.AllProperties))
                            End If

                            properties(2) = New Independentsoft.Webdav.Exchange.Property("UID", "TheKey:", diaryRow.UID)
                            properties(3) = New Independentsoft.Webdav.Exchange.Property("ProductId", "TheKey:", diaryRow.ProductId)
                            properties(4) = New Independentsoft.Webdav.Exchange.Property("UserRef", "TheKey:", diaryRow.UserRef)

                            properties(5) = New Independentsoft.Webdav.Exchange.Property("KeyAppointment", "TheKey:", "True")
                            properties(6) = New Independentsoft.Webdav.Exchange.Property("ContactHistoryUID", "TheKey:", diaryRow.ContactHistoryUID)

                            Try
                                ' Failing here exits before AcceptChanges; rows already created
                                ' in this pass were accepted as they were sent.
                                response = exchangePointer.CreateItem(tappointment, properties)
                            Catch ex As Exception
                                Dim err As String = "Unable to add appointment for " & Mailbox & vbCrLf & ex.Message
                                crmDBA.DataAccess.MsgBox(err, MsgBoxStyle.Information, "The Key")
                                WriteToLog(err)
                                Exit Sub
                            End Try

                            'set up Href
                            diaryRow.Href = response.Response(0).HRef

                            recordInserts += 1
                            ' The row is marked Unchanged at once rather than waiting for the
                            ' table-wide AcceptChanges at the end.
                            diaryRow.AcceptChanges()

                        End If

                End Select

            Next
            Dim endUpdate As DateTime = Now

            ' The summary covers only this pass; the per-row change log above goes to the same
            ' daily file.
            Using sw As New StreamWriter(My.Application.Info.DirectoryPath & "\ExchangeTimings" & Now.ToShortDateString.Replace("/", String.Empty) & ".txt", True)

                sw.WriteLine("Action: Record Update to Exchange " & Mailbox)
                sw.WriteLine("Time: " & startUpdate.ToShortTimeString)
                sw.WriteLine("Total records Added: " & recordInserts.ToString)
                sw.WriteLine("Total records Updated: " & recordUpdates.ToString)
                sw.WriteLine("Total records Delete: " & recordDeletes.ToString)
                sw.WriteLine("Time taken to update records: " & endUpdate.Subtract(startUpdate).TotalSeconds.ToString & " seconds")
                sw.WriteLine()

            End Using

        End If

        If Debug() Then
            crmDBA.DataAccess.MsgBox("Exchange session ended, Time taken : " & Now.Subtract(start).TotalSeconds.ToString & " seconds", MsgBoxStyle.Information, "The Key")
        End If

        ' Only reached when no step exited early. It removes Deleted rows from the table for good
        ' and makes every remaining row Unchanged, so the next call with a non-empty table sends
        ' only changes made after this point.
        diary.Appointments.AcceptChanges()
    End Sub

    Private Shared Function FindAppointmentProperty(ByVal propertyName As String, ByVal properties As Independentsoft.Webdav.Exchange.Property()) As Independentsoft.Webdav.Exchange.Property

        ' Returns the first property whose Name equals propertyName ignoring case, for example
        ' "Subject" matches "subject"; the namespace is not compared, and with no match the result
        ' is Nothing.
        For Each prop As Independentsoft.Webdav.Exchange.Property In properties
            If String.Compare(prop.Name, propertyName, True) = 0 Then
                Return prop
            End If
        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' The row's index in the bound list, which leaves out rows marked Deleted.
    ''' </summary>
    Friend Shared Function GetBindingListIndex(ByVal table As DataTable, ByVal row As DataRow) As Integer
        ' Counts the rows before the target that are not Deleted. For rows [Unchanged, Deleted,
        ' Added], the Added row gets index 1.
        Dim index As Integer = 0
        For Each r As DataRow In table.Rows
            If r Is row Then Return index
            If r.RowState <> DataRowState.Deleted Then index += 1
        Next
        ' -1 means the row does not belong to the table.
        Return -1
    End Function

    Private Shared Sub WriteToLog(ByVal text As String)

        ' Appends a time stamp and the message to the same daily file as the timing logs, opening
        ' and closing it on each call.
        Using sw As New StreamWriter(My.Application.Info.DirectoryPath & "\ExchangeTimings" & Now.ToShortDateString.Replace("/", String.Empty) & ".txt", True)
            sw.WriteLine("Time: " & Now.ToString)
            sw.WriteLine(text)
            sw.WriteLine()
        End Using

    End Sub

    Private Shared Sub SetAppointmentRecurrance(ByVal fromAppointment As Infragistics.Win.UltraWinSchedule.Appointment, ByVal toAppointment As Independentsoft.Webdav.Exchange.ContentClass.Appointment)

        ' Converts a schedule-control recurrence into an Exchange recurrence rule; a non-recurring
        ' appointment leaves the target untouched.
        If fromAppointment.Recurrence Is Nothing Then Exit Sub

        Dim frequency As Independentsoft.Webdav.Exchange.Recurrence.RecurrenceType

        ' Only the four listed frequencies are mapped; any other leaves frequency at the enum's
        ' default value.
        Select Case fromAppointment.Recurrence.PatternFrequency
            Case Infragistics.Win.UltraWinSchedule.RecurrencePatternFrequency.Daily
                frequency = Independentsoft.Webdav.Exchange.Recurrence.RecurrenceType.Daily
            Case Infragistics.Win.UltraWinSchedule.RecurrencePatternFrequency.Monthly
                frequency = Independentsoft.Webdav.Exchange.Recurrence.RecurrenceType.Monthly
            Case Infragistics.Win.UltraWinSchedule.RecurrencePatternFrequency.Weekly
                frequency = Independentsoft.Webdav.Exchange.Recurrence.RecurrenceType.Weekly
            Case Infragistics.Win.UltraWinSchedule.RecurrencePatternFrequency.Yearly
                frequency = Independentsoft.Webdav.Exchange.Recurrence.RecurrenceType.Yearly
        End Select

        Dim recurrencePattern As Independentsoft.Webdav.Exchange.Recurrence.RecurrencePattern = New Independentsoft.Webdav.Exchange.Recurrence.RecurrencePattern(frequency)

        recurrencePattern.StartDate = fromAppointment.Recurrence.RangeStartDate
        recurrencePattern.EndDate = fromAppointment.Recurrence.RangeEndDate
        ' The duration TimeSpan is carried as a Date with the same ticks, for example 90 minutes
        ' becomes 01:30 on the first day of the Date range.
        recurrencePattern.Duration = New Date(fromAppointment.Recurrence.OccurrenceDuration.Ticks)
        recurrencePattern.Occurrences = fromAppointment.Recurrence.RangeMaxOccurrences
        ' NoEndDate is true only for a NoLimit range; limits by end date or by count both set an
        ' end date and an occurrence count.
        recurrencePattern.NoEndDate = (fromAppointment.Recurrence.RangeLimit = Infragistics.Win.UltraWinSchedule.RecurrenceRangeLimit.NoLimit)

        'should always be set to GMT for Access
        toAppointment.TimeZoneID = Independentsoft.Webdav.Exchange.TimeZoneID.GMT_Standard_Time
        toAppointment.InstanceType = Independentsoft.Webdav.Exchange.InstanceType.Master

        toAppointment.IsRecurring = True
        toAppointment.RecurrenceRule = recurrencePattern.GetRule()

    End Sub

    Private Shared Sub SetAppointmentRecurrance(ByVal fromAppointment As Independentsoft.Webdav.Exchange.ContentClass.Appointment, ByVal toAppointment As Infragistics.Win.UltraWinSchedule.Appointment)

        ' Converts in the reverse direction, from an Exchange appointment to the schedule control;
        ' a non-recurring appointment leaves the control appointment untouched.
        If Not fromAppointment.IsRecurring Then Exit Sub

        Dim frequency As Infragistics.Win.UltraWinSchedule.RecurrencePatternFrequency
        ' Only the first recurrence rule is parsed; any further rules are ignored.
        Dim recurrencePattern As Independentsoft.Webdav.Exchange.Recurrence.RecurrencePattern = Independentsoft.Webdav.Exchange.Recurrence.RecurrencePattern.Parse(fromAppointment.RecurrenceRule(0))


        Select Case recurrencePattern.RecurrenceType
            Case Independentsoft.Webdav.Exchange.Recurrence.RecurrenceType.Daily
                frequency = Infragistics.Win.UltraWinSchedule.RecurrencePatternFrequency.Daily
            Case Independentsoft.Webdav.Exchange.Recurrence.RecurrenceType.Monthly
                frequency = Infragistics.Win.UltraWinSchedule.RecurrencePatternFrequency.Monthly
            Case Independentsoft.Webdav.Exchange.Recurrence.RecurrenceType.Weekly
                frequency = Infragistics.Win.UltraWinSchedule.RecurrencePatternFrequency.Weekly
            Case Independentsoft.Webdav.Exchange.Recurrence.RecurrenceType.Yearly
                frequency = Infragistics.Win.UltraWinSchedule.RecurrencePatternFrequency.Yearly
        End Select

        ' A new recurrence object replaces any the control appointment already had.
        toAppointment.Recurrence = New Infragistics.Win.UltraWinSchedule.AppointmentRecurrence
        toAppointment.Recurrence.PatternFrequency = frequency

        toAppointment.Recurrence.RangeStartDate = recurrencePattern.StartDate
        toAppointment.Recurrence.RangeEndDate = recurrencePattern.EndDate
        ' Reverses the tick mapping above, turning the Date back into a TimeSpan of the same
        ' length.
        toAppointment.Recurrence.OccurrenceDuration = New TimeSpan(recurrencePattern.Duration.Ticks)
        toAppointment.Recurrence.RangeMaxOccurrences = recurrencePattern.Occurrences

        ' Any pattern with an end is mapped to a limit by occurrence count, using the Occurrences
        ' value set above.
        If recurrencePattern.NoEndDate Then
            toAppointment.Recurrence.RangeLimit = Infragistics.Win.UltraWinSchedule.RecurrenceRangeLimit.NoLimit
        Else
            toAppointment.Recurrence.RangeLimit = Infragistics.Win.UltraWinSchedule.RecurrenceRangeLimit.LimitByNumberOfOccurrences
        End If
    End Sub

    Public Function IsMailBoxActive() As Boolean

        ' Create and initialize WebdavSession Object
        Dim exchangeSession As WebdavSession = New WebdavSession(NetworkCredential)
        Dim exchangePointer As Resource

        'setup mailbox
        exchangeSession.UserMailbox = Mailbox

        If crmDBA.Proxy.ProxyEnabled Then exchangeSession.Proxy = crmDBA.Proxy.GetProxy

        exchangePointer = New Resource(exchangeSession)

        Try
            ' Returns True only when the existence check succeeds and reports the mailbox resource
            ' exists.
            If Not exchangePointer.Exists Then
                Return False
            End If
        Catch ex As Exception
            ' Errors are always logged, but shown to the user only when debugging is on, and the
            ' mailbox is then treated as inactive.
            Dim err As String = "Error reading " & Mailbox & vbCrLf & ex.Message
            WriteToLog(err)

            If Debug() Then
                crmDBA.DataAccess.MsgBox(err, MsgBoxStyle.Information, "The Key")
            End If

            Return False
        End Try

        Return True

    End Function

    Public Sub New(ByVal EnableReminders As Boolean)
        ' The flag only affects modified key appointments rewritten by SyncronizeCalendar.
        _EnableReminders = EnableReminders
    End Sub

End Class
