' Stand-in for the Outlook program (a host program, not rebuilt) and its interop types, reached by
' New Outlook.Application from 003_crmLinks' OutlookLinks and by CreateObject("Outlook.Application").
' It holds only the members the program calls: mail items that are sent (raising ItemSend) into the
' Sent Items folder or saved to a file, and calendar items kept in the calendar folder under an
' EntryID given on Save. Its folders live as long as the process. Displayed items open in a plain
' window with their fields and a Send (mail) or Save (appointment) button.
Imports System.Collections.Generic
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Namespace Outlook

    Public Enum OlDefaultFolders
        olFolderCalendar = 9
        olFolderSentMail = 5
    End Enum

    Public Enum OlRecurrenceType
        olRecursDaily = 0
        olRecursWeekly = 1
        olRecursMonthly = 2
        olRecursYearly = 5
    End Enum

    Public Enum OlItemType
        olMailItem = 0
        olAppointmentItem = 1
    End Enum

    <ProgId("Outlook.Application")> _
    Public Class Application
        ''' <summary>
        ''' One store for every Application of the process, as Outlook runs once per user.
        ''' </summary>
        Private Shared ReadOnly m_Session As New [NameSpace]

        Public Event ItemSend(ByVal Item As Object, ByRef Cancel As Boolean)
        Public Event NewMail()

        Public ReadOnly Property Version() As String
            Get
                Return "16.0.0.0"
            End Get
        End Property

        ''' <summary>
        ''' ItemType is an OlItemType value (the callers pass it as a number).
        ''' </summary>
        Public Function CreateItem(ByVal ItemType As Integer) As Object
            Select Case ItemType
                Case OlItemType.olMailItem
                    Return New MailItem(Me)
                Case OlItemType.olAppointmentItem
                    Return New AppointmentItem(m_Session.GetDefaultFolder(OlDefaultFolders.olFolderCalendar))
                Case Else
                    Throw New COMException("Unsupported item type " & ItemType)
            End Select
        End Function

        Public Function GetNamespace(ByVal Type As String) As [NameSpace]
            If String.Compare(Type, "MAPI", True) <> 0 Then Throw New COMException("Unknown namespace " & Type)
            Return m_Session
        End Function

        ''' <summary>
        ''' Raises ItemSend; True when no handler cancelled the send.
        ''' </summary>
        Friend Function OnItemSend(ByVal item As Object) As Boolean
            Dim cancel As Boolean = False
            RaiseEvent ItemSend(item, cancel)
            Return Not cancel
        End Function
    End Class

    Public Class [NameSpace]
        Private ReadOnly m_Folders As New Dictionary(Of OlDefaultFolders, MAPIFolder)

        Public Function GetDefaultFolder(ByVal FolderType As OlDefaultFolders) As MAPIFolder
            SyncLock m_Folders
                If Not m_Folders.ContainsKey(FolderType) Then m_Folders(FolderType) = New MAPIFolder(FolderType)
                Return m_Folders(FolderType)
            End SyncLock
        End Function

        ''' <summary>
        ''' The saved item with this EntryID in any folder; throws, as Outlook does, when there is none.
        ''' </summary>
        Public Function GetItemFromID(ByVal EntryIDItem As String) As Object
            SyncLock m_Folders
                For Each folder As MAPIFolder In m_Folders.Values
                    Dim item As Object = folder.Items.Find(EntryIDItem)
                    If item IsNot Nothing Then Return item
                Next
            End SyncLock
            Throw New COMException("The item with EntryID " & EntryIDItem & " could not be found.")
        End Function
    End Class

    Public Class MAPIFolder
        Private ReadOnly m_Items As Items

        Friend Sub New(ByVal folderType As OlDefaultFolders)
            m_Items = New Items(Me, folderType)
        End Sub

        Public ReadOnly Property Items() As Items
            Get
                Return m_Items
            End Get
        End Property
    End Class

    Public Class Items
        Implements IEnumerable

        Private ReadOnly m_Folder As MAPIFolder
        Private ReadOnly m_FolderType As OlDefaultFolders
        Private ReadOnly m_Saved As New List(Of Object)

        Friend Sub New(ByVal folder As MAPIFolder, ByVal folderType As OlDefaultFolders)
            m_Folder = folder
            m_FolderType = folderType
        End Sub

        ''' <summary>
        ''' A new item of the folder's kind; it joins the folder when it is saved.
        ''' </summary>
        Public Function Add() As Object
            If m_FolderType <> OlDefaultFolders.olFolderCalendar Then Throw New COMException("Only calendar items can be added here.")
            Return New AppointmentItem(m_Folder)
        End Function

        Public ReadOnly Property Count() As Integer
            Get
                Return m_Saved.Count
            End Get
        End Property

        Friend Sub Keep(ByVal item As Object)
            SyncLock m_Saved
                If Not m_Saved.Contains(item) Then m_Saved.Add(item)
            End SyncLock
        End Sub

        Friend Sub Drop(ByVal item As Object)
            SyncLock m_Saved
                m_Saved.Remove(item)
            End SyncLock
        End Sub

        Friend Function Find(ByVal entryID As String) As Object
            SyncLock m_Saved
                For Each item As Object In m_Saved
                    If CStr(item.EntryID) = entryID Then Return item
                Next
            End SyncLock
            Return Nothing
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return New List(Of Object)(m_Saved).GetEnumerator()
        End Function
    End Class

    Public Class Attachments
        Private ReadOnly m_Files As New List(Of String)

        Public Function Add(ByVal Source As String) As String
            If Not File.Exists(Source) Then Throw New COMException("Cannot find this file: " & Source)
            m_Files.Add(Source)
            Return Source
        End Function

        Public ReadOnly Property Count() As Integer
            Get
                Return m_Files.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As String
            Get
                Return m_Files(index - 1)
            End Get
        End Property
    End Class

    Public Class MailItem
        Private ReadOnly m_Application As Application
        Private ReadOnly m_Attachments As New Attachments
        Private m_Sent As Boolean

        Friend Sub New(ByVal application As Application)
            m_Application = application
        End Sub

        Public Property [To]() As String = ""
        Public Property Subject() As String = ""
        ''' <summary>
        ''' A new mail holds an empty HTML document, one tag a line, as the mail editor gives it.
        ''' </summary>
        Public Property HTMLBody() As String = "<html>" & vbCrLf & "<head></head>" & vbCrLf & "<body lang=""en-GB"">" & vbCrLf & "</body>" & vbCrLf & "</html>"
        Public Property EntryID() As String = ""

        Public ReadOnly Property Attachments() As Attachments
            Get
                Return m_Attachments
            End Get
        End Property

        Public ReadOnly Property Sent() As Boolean
            Get
                Return m_Sent
            End Get
        End Property

        Public Function GetInspector() As Object
            Return Me
        End Function

        ''' <summary>
        ''' The mail window: the recipient and subject can be changed, and Send sends the mail.
        ''' </summary>
        Public Sub Display(Optional ByVal Modal As Object = Nothing)
            Dim window As New ItemWindow("Message - " & Subject, "Send")
            Dim toBox As TextBox = window.AddField("To", [To], False)
            Dim subjectBox As TextBox = window.AddField("Subject", Subject, False)
            Dim files As New List(Of String)
            For index As Integer = 1 To m_Attachments.Count
                files.Add(System.IO.Path.GetFileName(m_Attachments(index)))
            Next
            window.AddField("Attached", String.Join("; ", files.ToArray), True)
            window.AddField("Message", ItemWindow.PlainText(HTMLBody), True)
            AddHandler window.Action, Sub()
                                          [To] = toBox.Text
                                          Subject = subjectBox.Text
                                          Send()
                                      End Sub
            window.ShowItem(Modal)
        End Sub

        ''' <summary>
        ''' Raises ItemSend and, when no handler cancels, files the item in Sent Items.
        ''' </summary>
        Public Sub Send()
            If m_Sent Then Throw New COMException("The item has been moved or deleted.")
            If Not m_Application.OnItemSend(Me) Then Return
            m_Sent = True
            EntryID = Guid.NewGuid().ToString("N")
            m_Application.GetNamespace("MAPI").GetDefaultFolder(OlDefaultFolders.olFolderSentMail).Items.Keep(Me)
        End Sub

        ''' <summary>
        ''' Writes the mail as headers, a blank line and the HTML body.
        ''' </summary>
        Public Sub SaveAs(ByVal Path As String)
            Using writer As New StreamWriter(Path, False)
                writer.WriteLine("To: " & [To])
                writer.WriteLine("Subject: " & Subject)
                For index As Integer = 1 To m_Attachments.Count
                    writer.WriteLine("Attachment: " & System.IO.Path.GetFileName(m_Attachments(index)))
                Next
                writer.WriteLine("Content-Type: text/html")
                writer.WriteLine()
                writer.Write(HTMLBody)
            End Using
        End Sub
    End Class

    Public Class RecurrencePattern
        Public Property RecurrenceType() As OlRecurrenceType
        Public Property StartTime() As Date
        Public Property EndTime() As Date
        Public Property PatternStartDate() As Date
        Public Property PatternEndDate() As Date
        Public Property NoEndDate() As Boolean = True
    End Class

    Public Class AppointmentItem
        Private ReadOnly m_Folder As MAPIFolder
        Private m_Pattern As RecurrencePattern

        Friend Sub New(ByVal folder As MAPIFolder)
            m_Folder = folder
        End Sub

        Public Property Subject() As String = ""
        Public Property Body() As String = ""
        Public Property Location() As String = ""
        Public Property Start() As Date
        Public Property [End]() As Date
        Public Property AllDayEvent() As Boolean
        Public Property ReminderSet() As Boolean
        Public Property ReminderMinutesBeforeStart() As Integer
        ''' <summary>
        ''' Empty until the item is first saved.
        ''' </summary>
        Public Property EntryID() As String = ""

        Public ReadOnly Property IsRecurring() As Boolean
            Get
                Return m_Pattern IsNot Nothing
            End Get
        End Property

        ''' <summary>
        ''' The item's pattern, made (and the item made recurring) on the first call.
        ''' </summary>
        Public Function GetRecurrencePattern() As RecurrencePattern
            If m_Pattern Is Nothing Then m_Pattern = New RecurrencePattern With {.StartTime = Start, .EndTime = [End]}
            Return m_Pattern
        End Function

        Public Sub Save()
            If EntryID = "" Then EntryID = Guid.NewGuid().ToString("N")
            m_Folder.Items.Keep(Me)
        End Sub

        Public Sub Delete()
            m_Folder.Items.Drop(Me)
        End Sub

        ''' <summary>
        ''' The appointment window: Save puts the appointment in the calendar.
        ''' </summary>
        Public Sub Display(Optional ByVal Modal As Object = Nothing)
            Dim window As New ItemWindow("Appointment - " & Subject, "Save")
            Dim subjectBox As TextBox = window.AddField("Subject", Subject, False)
            Dim locationBox As TextBox = window.AddField("Location", Location, False)
            window.AddField("Start", Start.ToString("g"), True)
            window.AddField("End", [End].ToString("g"), True)
            Dim bodyBox As TextBox = window.AddField("Notes", Body, False)
            AddHandler window.Action, Sub()
                                          Subject = subjectBox.Text
                                          Location = locationBox.Text
                                          Body = bodyBox.Text
                                          Save()
                                      End Sub
            window.ShowItem(Modal)
        End Sub
    End Class

    ''' <summary>
    ''' The window an item is shown in: its fields, one a row, and the button that sends or saves
    ''' it (named after its text); closing it otherwise leaves the item as it was.
    ''' </summary>
    Friend Class ItemWindow
        Inherits Form

        Private ReadOnly m_Fields As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .AutoScroll = True}
        Public Event Action()

        Public Sub New(ByVal title As String, ByVal actionText As String)
            Text = title
            Size = New System.Drawing.Size(560, 420)
            m_Fields.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
            m_Fields.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
            Dim button As New Button With {.Name = actionText, .Text = actionText, .Dock = DockStyle.Bottom}
            AddHandler button.Click, Sub()
                                         RaiseEvent Action()
                                         DialogResult = DialogResult.OK
                                         Close()
                                     End Sub
            Controls.Add(m_Fields)
            Controls.Add(button)
        End Sub

        Public Function AddField(ByVal name As String, ByVal value As String, ByVal [readOnly] As Boolean) As TextBox
            Dim box As New TextBox With {.Name = name, .Text = value, .ReadOnly = [readOnly], .Dock = DockStyle.Fill}
            If name = "Message" OrElse name = "Notes" Then
                box.Multiline = True
                box.ScrollBars = ScrollBars.Vertical
                box.Height = 200
            End If
            m_Fields.Controls.Add(New Label With {.Text = name, .AutoSize = True})
            m_Fields.Controls.Add(box)
            Return box
        End Function

        ''' <summary>
        ''' Modal (True) waits until the window is closed.
        ''' </summary>
        Public Sub ShowItem(ByVal modal As Object)
            If modal IsNot Nothing AndAlso Not TypeOf modal Is System.Reflection.Missing AndAlso CBool(modal) Then
                ShowDialog()
                Dispose()
            Else
                Show()
            End If
        End Sub

        ''' <summary>
        ''' The text of an HTML body: line and paragraph ends kept, tags dropped.
        ''' </summary>
        Public Shared Function PlainText(ByVal html As String) As String
            ' Line ends in the source mean nothing in HTML; line breaks and paragraph ends do.
            Dim plain As String = System.Text.RegularExpressions.Regex.Replace(html, "\r?\n", "")
            plain = System.Text.RegularExpressions.Regex.Replace(plain, "<(br|/p|p /)[^>]*>", vbCrLf, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            plain = System.Text.RegularExpressions.Regex.Replace(plain, "<[^>]+>", "")
            Return System.Net.WebUtility.HtmlDecode(plain).Trim
        End Function
    End Class

End Namespace
