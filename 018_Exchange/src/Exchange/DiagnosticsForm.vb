' Shows the data from one exchange session in a window and gathers the same data into a zip
' archive in the working directory. Callers push data in through the Set methods. Those that keep
' data write each piece as a file in the temp folder, then add it to the shared ZipFile, which is
' saved at the end of each batch. The constructor deletes any earlier archive and clears every
' view, so each form instance starts a fresh archive. The grid handlers open message XML, PDF
' bytes or error text in the shell's default viewer through temporary files.
Imports Ionic.Zip
Imports GalnoRix.Intergration
Imports System.Xml
Imports System.Text

Namespace Exchange
Public Class DiagnosticsForm
    ''' <summary>
    ''' A relative name, so the constructor's delete, the archive's saves and the link label all
    ''' resolve it against the current working directory at the time of the call.
    ''' </summary>
    Const ZIP_FILE_ARCHIVE_FILE As String = "DebugExchange.zip"

    Dim ZipFile As ZipFile

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        System.IO.File.Delete(ZIP_FILE_ARCHIVE_FILE)
        ' The archive stays open for the form's lifetime, so entries build up across all
        ' AddToZipFile calls and each Save rewrites the whole file.
        ZipFile = New ZipFile(ZIP_FILE_ARCHIVE_FILE)
        DataGridViewErrors.DataSource = Nothing
        DataGridViewMessages.DataSource = Nothing
        DataGridViewSession.DataSource = Nothing
        ListBoxTrace.Items.Clear()
        TextBox1.Clear()
        TextBoxExtranetLinkingMessage.Clear()
        TextBoxXMLresults.Clear()
    End Sub

    Public Sub SetId(id As Guid)
        LbSessionId.Text = id.ToString()
    End Sub

    Public Sub SetClientInfo(clientInfo As ClientInformation)
        ' The leading backslash follows a temp path that already ends in a separator; Windows
        ' collapses the doubled separator, so the written file and the zipped file are the same.
        WriteXmlToFile(clientInfo.getXMLUTF8, "\ClientInfo.xml")
        AddToZipFile("\ClientInfo.xml")
    End Sub

    Public Sub SetExtranetMessage(extranetMessage As String)
        Try
            ' Written without the leading backslash, but both names resolve to the same temp file.
            WriteXmlToFile(extranetMessage, "ExtranetMessage.html")
            AddToZipFile("\ExtranetMessage.html")

            TextBoxExtranetLinkingMessage.Text = extranetMessage
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Public Sub SetHtmlPostingPage(html As String)
        TextBox1.Text = html

    End Sub

    ''' <summary>
    ''' Overwrites rather than appends. Errors are shown but not rethrown, so a later AddToZipFile
    ''' may still pick up a stale copy.
    ''' </summary>
    Private Shared Sub WriteXmlToFile(value As String, FileName As String)
        Try
            My.Computer.FileSystem.WriteAllText( _
              System.IO.Path.GetTempPath() + FileName, value, False)
        Catch ex As System.Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Each entry goes to the archive root. A name already in the archive makes AddFile throw,
    ''' which skips Save for the rest of that batch.
    ''' </summary>
    Private Sub AddToZipFile(ParamArray Files As String())
        Try
            For Each file As String In Files
                ZipFile.AddFile(System.IO.Path.GetTempPath() + file, "")
            Next
            ZipFile.Save()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Public Sub SetWholeStory(data As DataSet)
        Try
            ' Depends on the default names a DataSet gives to three unnamed result sets. A missing
            ' table yields Nothing, and the resulting exception is reported by the catch.
            DataGridViewSession.DataSource = data.Tables("Table").DefaultView
            DataGridViewSession.AutoGenerateColumns = True
            DataGridViewMessages.DataSource = data.Tables("Table1").DefaultView
            DataGridViewMessages.AutoGenerateColumns = True
            DataGridViewErrors.DataSource = data.Tables("Table2").DefaultView
            DataGridViewErrors.AutoGenerateColumns = True
            data.Tables("Table").WriteXml(System.IO.Path.GetTempPath() + "\Session.xml")
            data.Tables("Table1").WriteXml(System.IO.Path.GetTempPath() + "\Messages.xml")
            data.Tables("Table2").WriteXml(System.IO.Path.GetTempPath() + "\Errors.xml")
            Dim list As New List(Of String)
            list.Add("\Session.xml")
            list.Add("\Messages.xml")
            list.Add("\Errors.xml")
            AddToZipFile(list.ToArray())
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Public Sub SetReturnedQuotesXML(docs As List(Of XmlNode))
        Try
            Dim count As Integer
            Dim st As New StringBuilder
            count = 0
            For Each node As XmlNode In docs
                st.Append(node.OuterXml)
                st.AppendLine()
                st.Append("===========================================")
                st.AppendLine()
                ' The counter starts at zero, so the first node becomes ReturnedQuote(0).xml and
                ' the third becomes ReturnedQuote(2).xml.
                Dim fileName As String = [String].Format("ReturnedQuote({0}).xml", count.ToString())
                WriteXmlToFile(node.OuterXml, fileName)
                AddToZipFile("\" & fileName)
                count = count + 1
            Next
            TextBoxXMLresults.Text = st.ToString
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Because a handler is attached, the grids no longer show their default data-error dialog.
    ''' </summary>
    Private Sub DataGridView_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridViewSession.DataError, DataGridViewErrors.DataError, DataGridViewMessages.DataError

    End Sub

    ''' <summary>
    ''' Runs on double-click. Column 4 opens the bytes in the Document column as a PDF, and column 3
    ''' opens the XMLmessage text.
    ''' </summary>
    Private Sub DataGridViewMessages_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewMessages.CellContentDoubleClick
        Try
            If e.ColumnIndex.Equals(4) Then
                DisplayPDFDocument("Document")
            ElseIf e.ColumnIndex.Equals(3) Then
                Dim text As String = DataGridViewMessages.CurrentRow.Cells("XMLmessage").Value.ToString()
                ' GetTempFileName creates an empty .tmp file. Swapping the extension gives a new
                ' path, so the shell can pick a viewer by extension.
                Dim fileName As String = My.Computer.FileSystem.GetTempFileName().Replace(".tmp", ".xml")
                My.Computer.FileSystem.WriteAllText(fileName, text, False)
                Process.Start(fileName)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub DisplayPDFDocument(columnName As String)
        Try

            Dim result As Byte() = GetBytesFromGrid(columnName)
            ' At least two bytes are required. An empty cell or a failed cast both end here.
            If Not result Is Nothing AndAlso result.Length > 1 Then
                Dim fileName As String = My.Computer.FileSystem.GetTempFileName().Replace(".tmp", ".pdf")
                My.Computer.FileSystem.WriteAllBytes(fileName, result, False)
                Process.Start(fileName)
            Else
                MessageBox.Show("This is not a pdf document")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Returns Nothing for an empty cell. A value that is not a byte array, such as DBNull, fails
    ''' the DirectCast and also returns Nothing after the error is shown.
    ''' </summary>
    Private Function GetBytesFromGrid(columnName As String) As Byte()
        Dim result As Byte()
        Try
            If DataGridViewMessages.CurrentRow.Cells(columnName).Value Is Nothing Then
                Return Nothing
            End If
            result = DirectCast(DataGridViewMessages.CurrentRow.Cells(columnName).Value, Byte())
        Catch ex As Exception
            MsgBox(ex.ToString)
            result = Nothing
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Appends in queue order without clearing the list or dequeuing, so calling it twice
    ''' duplicates the entries.
    ''' </summary>
    Public Sub SetTrace(traceList As Queue(Of String))
        For Each trace As String In traceList
            ListBoxTrace.Items.Add(trace)
        Next
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            ' Checks existence first because the archive is only written once a batch has been
            ' saved.
            If System.IO.File.Exists(ZIP_FILE_ARCHIVE_FILE) Then
                Process.Start(ZIP_FILE_ARCHIVE_FILE)
            Else
                MsgBox("DebugExchange.zip file not found")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Shows the full text of an entry that may be too long for the list width.
    ''' </summary>
    Private Sub ListBoxTrace_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ListBoxTrace.SelectedIndexChanged
        If Not ListBoxTrace.SelectedItem Is Nothing Then
            MessageBox.Show(ListBoxTrace.SelectedItem.ToString, "Trace item")
        End If
    End Sub

    Private Sub DataGridViewErrors_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewErrors.CellContentClick
        Try
            ' Column 4 is opened as an XML file; any other column is shown as text. An empty cell
            ' makes ToString throw, and the catch reports it.
            If e.ColumnIndex.Equals(4) Then
                Dim text As String = DataGridViewErrors.CurrentRow.Cells(e.ColumnIndex).Value.ToString()
                Dim fileName As String = My.Computer.FileSystem.GetTempFileName().Replace(".tmp", ".xml")
                My.Computer.FileSystem.WriteAllText(fileName, text, False)
                Process.Start(fileName)
            Else
                MessageBox.Show(DataGridViewErrors.CurrentRow.Cells(e.ColumnIndex).Value.ToString)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
End Class
End Namespace
