Imports Infragistics.Win.UltraWinSchedule

''' <summary>
''' OutlookLinks through the Outlook stand-in: mails the program writes and the diary it keeps in
''' step with the Outlook calendar.
''' </summary>
Public Class OutlookLinksTests

    ''' <summary>
    ''' Gathers the items of the default Sent Mail folder through a new Outlook.Application. Mail
    ''' from every test lands in this one folder, so callers pick theirs out by a GUID-bearing
    ''' subject.
    ''' </summary>
    Private Shared Function SentMail() As List(Of Outlook.MailItem)
        Dim sent As New List(Of Outlook.MailItem)
        For Each item As Outlook.MailItem In New Outlook.Application().GetNamespace("MAPI").GetDefaultFolder(Outlook.OlDefaultFolders.olFolderSentMail).Items
            sent.Add(item)
        Next
        Return sent
    End Function

    <Fact>
    Public Sub CreateEmail_SendsTrackedMailWithTextInTheBody()
        Dim links As New crmLinks.OutlookLinks
        Dim subject As String = "Quote " & Guid.NewGuid.ToString("N")

        ' With tracker ID 4711 the sent subject gains a trailing tracker tag, so the mail is found
        ' with StartsWith. The CRLF in the text becomes a <br> inside the en-GB HTML body.
        links.CreateEmail("client@example.org", subject, "Dear client" & vbCrLf & "Your quote", "", "4711", "", True)

        Dim mail As Outlook.MailItem = SentMail.Find(Function(m) m.Subject.StartsWith(subject))
        Assert.NotNull(mail)
        Assert.Equal("client@example.org", mail.To)
        ' The expected subject ends with a space after the closing bracket.
        Assert.Equal(subject & " [trackerID 4711 *Please do not delete] ", mail.Subject)
        Assert.Contains("<body lang=""en-GB"">Dear client<br>Your quote<p />", mail.HTMLBody)
    End Sub

    <Fact>
    Public Sub CreateEmail_HtmlTextGoesBeforeTheMailBody()
        Dim links As New crmLinks.OutlookLinks
        Dim subject As String = "Html " & Guid.NewGuid.ToString("N")

        ' Text that already holds HTML is placed ahead of the <html> element rather than inside
        ' the body. With no tracker ID the subject is unchanged, so plain equality finds the mail.
        links.CreateEmail("client@example.org", subject, "<b>Hello</b>", New String() {}, "", "", True)

        Dim mail As Outlook.MailItem = SentMail.Find(Function(m) m.Subject = subject)
        Assert.StartsWith("<b>Hello</b><html>", mail.HTMLBody)
    End Sub

    <Fact>
    Public Sub SyncronizeCalendar_AddsNewDiaryAppointmentsToOutlookAndKeepsTheirEntryId()
        Dim diary As New crmDBA.DiaryDataSet
        Dim row As crmDBA.DiaryDataSet.AppointmentsRow = diary.Appointments.NewAppointmentsRow
        row.Subject = "Review " & Guid.NewGuid.ToString("N")
        row.StartDateTime = New Date(2030, 1, 2, 10, 0, 0)
        row.EndDateTime = New Date(2030, 1, 2, 11, 0, 0)
        row.AllDayEvent = False
        row.ReminderEnabled = True
        row.ReminderInterval = 15
        ' An empty EntryId marks the row as not yet in Outlook. SyncronizeCalendar sets it to the
        ' new Outlook item's ID, which is asserted below.
        row.EntryId = ""
        diary.Appointments.AddAppointmentsRow(row)
        Dim appointments As New AppointmentsCollection
        ' The schedule holds an appointment with the same start and end as the row. The last test
        ' shows that a row with no such entry is skipped.
        appointments.Add(New Appointment(row.StartDateTime, row.EndDateTime))

        Dim links As New crmLinks.OutlookLinks
        links.SyncronizeCalendar(diary, appointments)

        Assert.NotEqual("", row.EntryId)
        Dim item As Outlook.AppointmentItem = New Outlook.Application().GetNamespace("MAPI").GetItemFromID(row.EntryId)
        Assert.Equal(row.Subject, item.Subject)
        Assert.Equal(row.StartDateTime, item.Start)
        ' ReminderInterval 15 on the row becomes 15 reminder minutes on the Outlook item.
        Assert.Equal(15, item.ReminderMinutesBeforeStart)
    End Sub

    <Fact>
    Public Sub SyncronizeCalendar_TakesOutlookEditsIntoTheDiary()
        Dim diary As New crmDBA.DiaryDataSet
        Dim row As crmDBA.DiaryDataSet.AppointmentsRow = diary.Appointments.NewAppointmentsRow
        row.Subject = "Meeting"
        row.StartDateTime = New Date(2030, 2, 3, 9, 0, 0)
        row.EndDateTime = New Date(2030, 2, 3, 10, 0, 0)
        row.AllDayEvent = False
        row.ReminderEnabled = False
        row.ReminderInterval = 0
        row.EntryId = ""
        diary.Appointments.AddAppointmentsRow(row)
        Dim appointments As New AppointmentsCollection
        appointments.Add(New Appointment(row.StartDateTime, row.EndDateTime))
        Dim links As New crmLinks.OutlookLinks
        links.SyncronizeCalendar(diary, appointments)
        ' AcceptChanges makes the row Unchanged, so the Modified state asserted at the end can
        ' only come from the second sync.
        diary.Appointments.AcceptChanges()

        Dim item As Outlook.AppointmentItem = New Outlook.Application().GetNamespace("MAPI").GetItemFromID(row.EntryId)
        item.Subject = "Meeting moved"
        item.Start = New Date(2030, 2, 4, 9, 0, 0)
        ' The edit is saved under the same EntryId, which lets the second sync find the item and
        ' copy its subject and start back into the row.
        item.Save()
        links.SyncronizeCalendar(diary, appointments)

        Assert.Equal("Meeting moved", row.Subject)
        ' The start moved a day, from 3 to 4 February, even though the schedule collection still
        ' holds the old times.
        Assert.Equal(New Date(2030, 2, 4, 9, 0, 0), row.StartDateTime)
        Assert.Equal(DataRowState.Modified, row.RowState)
    End Sub

    <Fact>
    Public Sub SyncronizeCalendar_SkipsAnAppointmentRemovedFromTheScheduleAndAddsTheNext()
        Dim diary As New crmDBA.DiaryDataSet
        Dim appointments As New AppointmentsCollection
        Dim rows As New List(Of crmDBA.DiaryDataSet.AppointmentsRow)
        For day As Integer = 5 To 6
            Dim row As crmDBA.DiaryDataSet.AppointmentsRow = diary.Appointments.NewAppointmentsRow
            row.Subject = "Call " & Guid.NewGuid.ToString("N")
            row.StartDateTime = New Date(2030, 3, day, 9, 0, 0)
            row.EndDateTime = New Date(2030, 3, day, 10, 0, 0)
            row.AllDayEvent = False
            row.ReminderEnabled = False
            row.ReminderInterval = 0
            row.EntryId = ""
            diary.Appointments.AddAppointmentsRow(row)
            rows.Add(row)
            appointments.Add(New Appointment(row.StartDateTime, row.EndDateTime))
        Next
        ' Removing the first schedule entry leaves the first row with no matching appointment. The
        ' sync must skip that row and still go on to add the second.
        appointments.Remove(appointments(0))

        Dim links As New crmLinks.OutlookLinks
        links.SyncronizeCalendar(diary, appointments)

        ' The skipped row keeps its empty EntryId, so it was never sent to Outlook.
        Assert.Equal("", rows(0).EntryId)
        Assert.NotEqual("", rows(1).EntryId)
    End Sub

End Class
