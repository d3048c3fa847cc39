' Loads diary appointments from the database into a typed DiaryDataSet and writes edits back as
' separate insert, update and delete statements built from SQL templates held in resources.
' FillDiaryDataSetByUserRef copies the query rows into the Appointments table and marks them
' unchanged. UpdateDiaryDataSet then finds the rows added, modified or deleted since, runs one
' statement per row through RunSQL, and reloads with the last user filter after any insert.
' Row-added notifications from the typed table are re-raised as this class's AppointmentAdded
' event once the DiaryDataSet property has created the table.
Imports crmResources

Public Class Diary

#Region "Private member variables"

    Private _dbSettings As DBSetting
    Private _diaryDataSet As DiaryDataSet
    ''' <summary>
    ''' User filter of the last fill, reused by the reload that follows a successful insert.
    ''' </summary>
    Private _CurrentUserRef As String

#End Region

#Region "Constructors"

    Public Sub New(ByVal dbSettings As DBSetting)
        _dbSettings = dbSettings
        ' Also assigned to DataAccess._DBsettings, which is reached through the type name and so
        ' shared; the most recently constructed Diary's settings replace any earlier ones.
        DataAccess._DBsettings = dbSettings
    End Sub

#End Region

#Region "Public methods"

    ''' <summary>
    ''' Returns the DiaryDataSet, creating it on first use.
    ''' </summary>
    ''' <returns>The DataSet</returns>
    Public ReadOnly Property DiaryDataSet() As DiaryDataSet
        Get
            If _diaryDataSet Is Nothing Then
                _diaryDataSet = New DiaryDataSet
                ' Assigning the WithEvents field here is what hooks the row-added handler, so
                ' nothing is forwarded before this property is first read.
                _appointmentsDataTable = _diaryDataSet.Appointments
            End If
            Return _diaryDataSet
        End Get
    End Property

    ''' <summary>
    ''' Retrieves the appointments into the DiaryDataSet.
    ''' </summary>
    ''' <param name="UserRef">The user whose appointments are retrieved; all appointments when empty</param>
    Public Sub FillDiaryDataSetByUserRef(ByVal UserRef As String)

        ' Stored before the query so that a later reload repeats the same filter, including an
        ' empty one.
        _CurrentUserRef = UserRef

        Dim ds As DataSet
        Dim dr As DataRow

        Dim appointments As DiaryDataSet.AppointmentsRow


        Dim msg As String = ""
        ' A UserRef that is Nothing or empty selects the unfiltered query.
        If UserRef IsNot Nothing AndAlso UserRef.Length <> 0 Then
            ' Single quotes are doubled so the reference stays inside an SQL string literal; for
            ' example, ab'c becomes ab''c before it fills the template's {0}.
            ds = DataAccess.GetDataSet(String.Format(StringManager.GetString("SQL_SelectAppointmentsByUserRef"), UserRef.Replace("'", "''")), _dbSettings, msg)
        Else
            ds = DataAccess.GetDataSet(StringManager.GetString("SQL_SelectAppointments"), _dbSettings, msg)
        End If

        ' The existing rows are cleared even when the query returns nothing, so a failed query
        ' leaves the table empty.
        Me.DiaryDataSet.Appointments.Clear()

        ' A missing DataSet, or one with no tables, skips the copy entirely.
        If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then

            For Each dr In ds.Tables(0).Rows
                appointments = Me.DiaryDataSet.Appointments.NewAppointmentsRow

                ' The identifier, start, end, all-day flag, reminder flag and user reference are
                ' copied without a DBNull test. The other columns are set only when the database
                ' holds a value and stay null otherwise.
                appointments.AppointmentId = dr(Me.DiaryDataSet.Appointments.AppointmentIdColumn.ColumnName)

                If dr(Me.DiaryDataSet.Appointments.SubjectColumn.ColumnName) IsNot System.DBNull.Value Then
                    appointments.Subject = dr(Me.DiaryDataSet.Appointments.SubjectColumn.ColumnName)
                End If

                appointments.StartDateTime = dr(Me.DiaryDataSet.Appointments.StartDateTimeColumn.ColumnName)

                appointments.EndDateTime = dr(Me.DiaryDataSet.Appointments.EndDateTimeColumn.ColumnName)

                If dr(Me.DiaryDataSet.Appointments.DescriptionColumn.ColumnName) IsNot System.DBNull.Value Then
                    appointments.Description = dr(Me.DiaryDataSet.Appointments.DescriptionColumn.ColumnName)
                End If

                appointments.AllDayEvent = dr(Me.DiaryDataSet.Appointments.AllDayEventColumn.ColumnName)
                appointments.ReminderEnabled = dr(Me.DiaryDataSet.Appointments.ReminderEnabledColumn.ColumnName)

                If dr(Me.DiaryDataSet.Appointments.ReminderIntervalColumn.ColumnName) IsNot System.DBNull.Value Then
                    appointments.ReminderInterval = dr(Me.DiaryDataSet.Appointments.ReminderIntervalColumn.ColumnName)
                End If

                If dr(Me.DiaryDataSet.Appointments.ReminderUnitsColumn.ColumnName) IsNot System.DBNull.Value Then
                    appointments.ReminderUnits = dr(Me.DiaryDataSet.Appointments.ReminderUnitsColumn.ColumnName)
                End If

                If dr(Me.DiaryDataSet.Appointments.OwnerKeyColumn.ColumnName) IsNot System.DBNull.Value Then
                    appointments.OwnerKey = dr(Me.DiaryDataSet.Appointments.OwnerKeyColumn.ColumnName)
                End If

                If dr(Me.DiaryDataSet.Appointments.RecurrenceIdColumn.ColumnName) IsNot System.DBNull.Value Then
                    appointments.RecurrenceId = dr(Me.DiaryDataSet.Appointments.RecurrenceIdColumn.ColumnName)
                End If

                If dr(Me.DiaryDataSet.Appointments.RecurrenceColumn.ColumnName) IsNot System.DBNull.Value Then
                    ' Recurrence and AllProperties are stored as Base64 text and decoded to bytes
                    ' here; UpdateDiaryDataSet encodes them the same way before writing.
                    appointments.Recurrence = System.Convert.FromBase64String(dr(Me.DiaryDataSet.Appointments.RecurrenceColumn.ColumnName))
                End If

                If dr(Me.DiaryDataSet.Appointments.OriginalStartDateTimeColumn.ColumnName) IsNot System.DBNull.Value Then
                    appointments.OriginalStartDateTime = dr(Me.DiaryDataSet.Appointments.OriginalStartDateTimeColumn.ColumnName)
                End If

                appointments.UserRef = dr(Me.DiaryDataSet.Appointments.UserRefColumn.ColumnName)

                If dr(Me.DiaryDataSet.Appointments.AllPropertiesColumn.ColumnName) IsNot System.DBNull.Value Then
                    appointments.AllProperties = System.Convert.FromBase64String(dr(Me.DiaryDataSet.Appointments.AllPropertiesColumn.ColumnName))
                End If

                If dr(Me.DiaryDataSet.Appointments.EntryIdColumn.ColumnName) IsNot System.DBNull.Value Then
                    appointments.EntryId = dr(Me.DiaryDataSet.Appointments.EntryIdColumn.ColumnName)
                End If

                If dr(Me.DiaryDataSet.Appointments.ClientRefColumn.ColumnName) IsNot System.DBNull.Value Then
                    appointments.ClientRef = dr(Me.DiaryDataSet.Appointments.ClientRefColumn.ColumnName)
                End If

                Me.DiaryDataSet.Appointments.AddAppointmentsRow(appointments)
            Next
            ' Marking the loaded rows unchanged keeps UpdateDiaryDataSet from sending them as new
            ' inserts.
            Me.DiaryDataSet.Appointments.AcceptChanges()

        End If

        Me.DiaryDataSet.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Updates the DiaryDataSet. Called to save changes into the database.
    ''' </summary>
    Public Sub UpdateDiaryDataSet()

        ' No statement is sent when no row has changed since the last accept.
        If Not DiaryDataSet.HasChanges Then Return

        ' needsRequery records any successful insert; saveFailed records any statement that RunSQL
        ' reported as failed.
        Dim needsRequery As Boolean
        Dim saveFailed As Boolean

        Dim appointmentsAdded As DiaryDataSet.AppointmentsDataTable
        Dim appointments As DiaryDataSet.AppointmentsRow

        If DiaryDataSet.HasChanges(DataRowState.Added) Then

            ' GetChanges returns a separate table that holds only the added rows, or Nothing when
            ' there are none.
            appointmentsAdded = DirectCast(DiaryDataSet.Appointments.GetChanges(DataRowState.Added), DiaryDataSet.AppointmentsDataTable)

            If Not appointmentsAdded Is Nothing Then

                Dim sqlInsertAppointment As String = StringManager.GetString("SQL_InsertAppointment")
                Dim sqlSelectAppointmentsByEntryId As String = StringManager.GetString("SQL_SelectAppointmentsByEntryId")

                Dim objProperties As String
                Dim clientRef As String
                Dim objOriginalStartDateTime As String
                Dim recurrence As String
                Dim recurrenceId As String
                Dim ownerkey As String
                Dim description As String
                Dim subject As String


                For Each appointments In appointmentsAdded.Rows
                    If Not appointments.IsSubjectNull Then
                        ' Each nullable field becomes either a literal built by dbS or the bare
                        ' word null, so every template placeholder receives ready SQL text.
                        subject = dbS(appointments.Subject)
                    Else
                        subject = "null"
                    End If

                    If Not appointments.IsDescriptionNull Then
                        description = dbS(appointments.Description)
                    Else
                        description = "null"
                    End If

                    If Not appointments.IsOwnerKeyNull Then
                        ownerkey = dbS(appointments.OwnerKey)
                    Else
                        ownerkey = "null"
                    End If

                    If Not appointments.IsRecurrenceIdNull Then
                        recurrenceId = dbS(appointments.RecurrenceId)
                    Else
                        recurrenceId = "null"
                    End If

                    If Not appointments.IsRecurrenceNull Then
                        recurrence = dbS(System.Convert.ToBase64String(appointments.Recurrence))
                    Else
                        recurrence = "null"
                    End If

                    If Not appointments.IsOriginalStartDateTimeNull Then
                        ' Dates go through dbDf and binary fields go through Base64 and then dbS,
                        ' mirroring how the fill decodes them.
                        objOriginalStartDateTime = dbDf(appointments.OriginalStartDateTime)
                    Else
                        objOriginalStartDateTime = "null"
                    End If

                    If Not appointments.IsAllPropertiesNull Then
                        objProperties = dbS(System.Convert.ToBase64String(appointments.AllProperties))
                    Else
                        objProperties = "null"
                    End If

                    If Not appointments.IsClientRefNull Then
                        clientRef = dbS(appointments.ClientRef)
                    Else
                        clientRef = "null"
                    End If

                    ' The arguments fill placeholders 0 to 15 in order, and no AppointmentId is
                    ' passed. The Boolean flags go in as Int16 values, 0 for False and 1 for True,
                    ' and ReminderInterval and ReminderUnits are inserted as they are, without
                    ' quoting.
                    If RunSQL(String.Format(sqlInsertAppointment, _
                                            subject, _
                                            dbDf(appointments.StartDateTime), _
                                            dbDf(appointments.EndDateTime), _
                                            description, _
                                            System.Convert.ToInt16(appointments.AllDayEvent), _
                                            System.Convert.ToInt16(appointments.ReminderEnabled), _
                                            appointments.ReminderInterval, _
                                            appointments.ReminderUnits, ownerkey, _
                                            recurrenceId, _
                                            recurrence, _
                                            objOriginalStartDateTime, _
                                            dbS(appointments.UserRef), _
                                            objProperties, _
                                            dbS(appointments.EntryId), _
                                            clientRef), _dbSettings) Then

                        ' Any successful insert triggers a reload at the end, so the table is
                        ' rebuilt from what the database now holds.
                        needsRequery = True

                        appointments.AcceptChanges()

                    Else
                        saveFailed = True
                    End If
                Next

            End If

        End If

        Dim appointmentsUpdated As DiaryDataSet.AppointmentsDataTable

        ' Modified rows are handled after the inserts, using their own copy obtained from
        ' GetChanges.
        If DiaryDataSet.HasChanges(DataRowState.Modified) Then

            appointmentsUpdated = DirectCast(DiaryDataSet.Appointments.GetChanges(DataRowState.Modified), DiaryDataSet.AppointmentsDataTable)

            If Not appointmentsUpdated Is Nothing Then

                Dim sqlUpdateAppointment As String = StringManager.GetString("SQL_UpdateAppointment")

                Dim objProperties As String
                Dim objOriginalStartDateTime As String
                Dim recurrence As String
                Dim recurrenceId As String
                Dim ownerkey As String
                Dim description As String
                Dim subject As String


                ' Fields are converted as for the insert, except that ClientRef, UserRef and
                ' EntryId are not sent.
                For Each appointments In appointmentsUpdated.Rows
                    If Not appointments.IsSubjectNull Then
                        subject = dbS(appointments.Subject)
                    Else
                        subject = "null"
                    End If

                    If Not appointments.IsDescriptionNull Then
                        description = dbS(appointments.Description)
                    Else
                        description = "null"
                    End If

                    If Not appointments.IsOwnerKeyNull Then
                        ownerkey = dbS(appointments.OwnerKey)
                    Else
                        ownerkey = "null"
                    End If

                    If Not appointments.IsRecurrenceIdNull Then
                        recurrenceId = dbS(appointments.RecurrenceId)
                    Else
                        recurrenceId = "null"
                    End If

                    If Not appointments.IsRecurrenceNull Then
                        recurrence = dbS(System.Convert.ToBase64String(appointments.Recurrence))
                    Else
                        recurrence = "null"
                    End If

                    If Not appointments.IsOriginalStartDateTimeNull Then
                        objOriginalStartDateTime = dbDf(appointments.OriginalStartDateTime)
                    Else
                        objOriginalStartDateTime = "null"
                    End If

                    If Not appointments.IsAllPropertiesNull Then
                        objProperties = dbS(System.Convert.ToBase64String(appointments.AllProperties))
                    Else
                        objProperties = "null"
                    End If

                    ' Placeholders 0 to 12 carry the fields, and placeholder 13 carries the
                    ' AppointmentId that selects the row to update.
                    If RunSQL(String.Format(sqlUpdateAppointment, _
                                            subject, _
                                            dbDf(appointments.StartDateTime), _
                                            dbDf(appointments.EndDateTime), _
                                            description, _
                                            System.Convert.ToInt16(appointments.AllDayEvent), _
                                            System.Convert.ToInt16(appointments.ReminderEnabled), _
                                            appointments.ReminderInterval, _
                                            appointments.ReminderUnits, _
                                            ownerkey, _
                                            recurrenceId, _
                                            recurrence, _
                                            objOriginalStartDateTime, _
                                            objProperties, _
                                            appointments.AppointmentId), _
                    _dbSettings) Then

                        appointments.AcceptChanges()
                    Else
                        saveFailed = True
                    End If
                Next

            End If

        End If

        If DiaryDataSet.HasChanges(DataRowState.Deleted) Then
            Dim appointmentDeleted As DiaryDataSet.AppointmentsDataTable = CType(Me.DiaryDataSet.Appointments.GetChanges(DataRowState.Deleted), DiaryDataSet.AppointmentsDataTable)

            If Not appointmentDeleted Is Nothing Then

                Dim sqlDeleteAppointment As String = StringManager.GetString("SQL_DeleteAppointment")

                Dim i As Integer
                ' Walks from the last row to the first because accepting a deleted row removes it
                ' from the table, which would shift the indices of the rows still to be visited in
                ' a forward loop.
                For i = appointmentDeleted.Rows.Count - 1 To 0 Step -1
                    ' A deleted row's fields can be read only from its Original version; the id is
                    ' converted to Long for the template.
                    If RunSQL(String.Format(sqlDeleteAppointment, CLng(appointmentDeleted.Rows(i)(Me.DiaryDataSet.Appointments.AppointmentIdColumn.ColumnName, System.Data.DataRowVersion.Original))), _dbSettings) Then
                        appointmentDeleted.Rows(i).AcceptChanges()
                    Else
                        saveFailed = True
                    End If
                Next

            End If

        End If

        ' The changes are accepted only when every statement ran, so a failed one stays pending
        ' and the next save runs it again.
        If Not saveFailed Then DiaryDataSet.AcceptChanges()

        If needsRequery Then
            ' The reload clears the table and accepts all changes, replacing every row with the
            ' database's current contents.
            FillDiaryDataSetByUserRef(_CurrentUserRef)
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Typed table whose row-added event is forwarded; it is assigned only inside the DiaryDataSet
    ''' property.
    ''' </summary>
    Private WithEvents _appointmentsDataTable As DiaryDataSet.AppointmentsDataTable

    ''' <summary>
    ''' Raised with this Diary as the sender, carrying the typed table's row-change arguments
    ''' unchanged.
    ''' </summary>
    Public Event AppointmentAdded As DiaryDataSet.AppointmentsRowChangeEventHandler

    Private Sub _appointmentsDataTable_AppointmentAdded(ByVal sender As Object, ByVal e As DiaryDataSet.AppointmentsRowChangeEvent) Handles _appointmentsDataTable.AppointmentAdded
        RaiseEvent AppointmentAdded(Me, e)
    End Sub

End Class
