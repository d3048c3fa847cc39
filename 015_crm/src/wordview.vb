' Shows a merge document in an embedded text editor: it loads a template or saved document,
' replaces <<TABLE.COLUMN>> markers with the first row of each table in the supplied DataSet, and
' tracks the "[Insert ...]" placeholders the user must still fill in. SetUp, which the Load
' handler calls once, loads the file and then runs DoMerge, which builds the field tree and,
' outside template editing, highlights and lists the placeholders. The field List1 is the shared
' record of unfilled placeholders: ShowInserts rebuilds it, key handlers remove entries as they
' are typed over, and AreManualFieldsComplete blocks print, email and PDF save while it is not
' empty. Closing the form saves the file, and for a new document imports it into the client's
' documents before deleting the working copy.
Imports crmDBA
Imports crmDBA.ClientDataSet
Public Class WordView
    Inherits System.Windows.Forms.Form
    Private _dataset As DataSet
    Private _runmode As RunMode
    Private _filename As String
    Private _email As String
    Private _productID As String
    Private _taskID As String
    ''' <summary>
    ''' Shared by every WordView, so a printer chosen once is used by each later PrintDoc(False)
    ''' call in any instance until it is replaced.
    ''' </summary>
    Private Shared _printer As System.Drawing.Printing.PrinterSettings
    ''' <summary>
    ''' _saved only suppresses the "save?" prompt on close; it is set after a load failure or an
    ''' email. _saveonexit makes Closing save without asking. SaveDoc_Click sets it after a
    ''' successful save, and Closing sets it once its work is done.
    ''' </summary>
    Private _saved As Boolean = False, _saveonexit As Boolean = False, _saveaspdf As Boolean
    Private _previewmode As Boolean
    ''' <summary>
    ''' Set at the end of SetUp so that a second call does nothing.
    ''' </summary>
    Private _setuprun As Boolean
    ''' <summary>
    ''' When True, DoMerge deletes every &lt;&lt;...&gt;&gt; marker left unmerged outside template
    ''' editing.
    ''' </summary>
    Private _cleannotused As Boolean = True
    Private _readonly As Boolean
    Enum RunMode
        TemplateEdit
        NewDocument
        EditDocument
        ' The names the mail shot, reports and letters use for a new document from a template.
        Normal = NewDocument
        PRINT_DOCUMENT = NewDocument
        Document = NewDocument
    End Enum

    ''' <summary>
    ''' InitializeComponent must run before Subject and Read_Only are touched, because the Read_Only
    ''' setter also hides Button2.
    ''' </summary>
    Public Sub New(ByVal data As DataSet, ByVal mode As RunMode, ByVal filepath As String, ByVal psubject As String, ByVal productID As String, ByVal taskID As String, Optional ByVal email As String = "", Optional ByVal saveasPDF As Boolean = False, Optional ByVal [readonly] As Boolean = False)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        _dataset = data
        _runmode = mode
        _filename = filepath
        _productID = productID
        _taskID = taskID
        _email = email
        _saveaspdf = saveasPDF
        Subject.Text = psubject
        Me.Read_Only = [readonly]
    End Sub

    Public Shared Property Printer() As System.Drawing.Printing.PrinterSettings
        Get
            Return _printer
        End Get
        Set(ByVal Value As System.Drawing.Printing.PrinterSettings)
            _printer = Value
        End Set
    End Property
    ''' <summary>
    ''' True means Closing saves without prompting, even in preview mode.
    ''' </summary>
    Public Property SaveOnClose() As Boolean
        Get
            Return _saveonexit
        End Get
        Set(ByVal Value As Boolean)
            _saveonexit = Value
        End Set
    End Property
    Public Property CleanNotUsed() As Boolean
        Get
            Return _cleannotused
        End Get
        Set(ByVal Value As Boolean)
            _cleannotused = Value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(False)> _
    Public Property PreviewMode() As Boolean
        Get
            Return _previewmode
        End Get
        Set(ByVal Value As Boolean)
            ' Preview mode hides the editing panels and detaches the ruler and button bar.
            ' Assigning False later does not reattach them; only SetUp's first run attaches them.
            Panel1.Visible = Not Value
            FieldsTree.Enabled = Not Value
            TXButtonBar1.Visible = Not Value
            TXTextControl1.ButtonBar = Nothing
            TXTextControl1.RulerBar = Nothing
            _previewmode = Value
            ' The suffix is stripped before it is maybe re-added, so setting the property
            ' repeatedly never stacks "(Preview Mode)" in the title.
            Me.Text = Me.Text.Replace("(Preview Mode)", "")
            If Value Then Me.Text = Me.Text & "(Preview Mode)"
        End Set
    End Property

    Public Sub SetUp()
        If _setuprun Then Exit Sub
        TXTextControl1.ButtonBar = TXButtonBar1
        TXTextControl1.RulerBar = TXRuler1

        ' The email buttons stay hidden whenever the Outlook link is off, whatever the run mode.
        If GlobalApp.Links.OUTLOOK_enabled = False Then
            EmailText.Visible = False
            EmailDoc.Visible = False
        End If

        Select Case _runmode
            Case RunMode.TemplateEdit
                EmailText.Visible = False
                EmailDoc.Visible = False
                Try
                    LoadFile(_filename)
                Catch ex As Exception
                    crmDBA.DataAccess.LogError("Error opening template file" & ex.Message)
                    GlobalApp.AddMIerror(ex.ToString() & " Doc " & _filename, "")
                    ' Marking the document saved keeps Closing from asking to save a document that
                    ' never loaded.
                    _saved = True
                    Me.Close()
                End Try
            Case RunMode.NewDocument
                Try
                    LoadFile(_filename)
                    ' From here on, saves go to a temp "letter.doc" instead of overwriting the
                    ' template that was just loaded. Closing later imports that file and deletes
                    ' it.
                    _filename = GlobalApp.DBsettings.TempFilePath & "letter.doc"
                Catch ex As Exception
                    crmDBA.DataAccess.LogError("Error opening template file" & vbCrLf & ex.Message)
                    GlobalApp.AddMIerror(ex.ToString(), "")
                    _saved = True
                    Me.Close()
                End Try
            Case RunMode.EditDocument
                Try
                    LoadFile(_filename)
                Catch ex As Exception
                    crmDBA.DataAccess.LogError("Error opening file" & ex.Message)
                    GlobalApp.AddMIerror(ex.ToString() & " Doc " & _filename, "")
                    _saved = True
                    Me.Close()
                End Try
        End Select

        ' Merge runs after the load so that the markers it replaces are already in the control's
        ' text.
        DoMerge()
        If Me.Read_Only Then
            Me.FieldsTree.Visible = False
        End If
        _setuprun = True
    End Sub

    Private Sub Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Print.Click
        ' Outside template editing, printing is refused while any placeholder in List1 is still
        ' unfilled.
        If _runmode <> RunMode.TemplateEdit AndAlso AreManualFieldsComplete() = False Then Exit Sub
        PrintDoc(True)
    End Sub

    Public Sub PrintDoc(Optional ByVal ShowPrintOptions As Boolean = False)
        Try
            ' Without options it prints only page 1, using the shared printer if one is set and
            ' the default PrintDocument settings otherwise.
            If Not ShowPrintOptions Then
                Dim document As New System.Drawing.Printing.PrintDocument
                If _printer IsNot Nothing Then document.PrinterSettings = _printer

                document.PrinterSettings.FromPage = 1
                document.PrinterSettings.ToPage = 1
                document.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages
                TXTextControl1.Print(document)
            Else
                TXTextControl1.Print(Subject.Text)
            End If
        Catch ex As Exception
            DataAccess.MsgBox(ex.ToString, MsgBoxStyle.Information, "The Key")
        End Try
    End Sub

    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' With SaveOnClose off, preview mode closes without saving, and otherwise the user is
        ' asked only if nothing marked the document saved. Any answer but Yes closes with no save.
        If _saveonexit = False Then
            'save as pdf always done from here so dont check
            If _previewmode = True Then Exit Sub
            If Not (_saved = False AndAlso DataAccess.MsgBox("Do you wish to save this document?", MsgBoxStyle.YesNo, "Close document") = MsgBoxResult.Yes) Then Exit Sub
        End If

        ' Acts as a single check: a failed save cancels the close and leaves the form open.
        While SaveFile() = False
            e.Cancel = True
            Exit Sub
        End While

        If _runmode = RunMode.TemplateEdit Then Exit Sub 'Template edit nothing more required

        Dim filepath As String = _filename

        ' For PDF output, a temp PDF is written and becomes the file imported below, in place of
        ' _filename.
        If _saveaspdf Then
            filepath = System.IO.Path.GetTempPath & "\tempdoc.pdf"
            TXTextControl1.Save(filepath, TXTextControl.StreamType.AdobePDF)
        End If

        ' Only new documents are imported into the client's document store. The working file is
        ' deleted only when the import reports success, and a failure just logs, so the file is
        ' kept.
        If _runmode = RunMode.NewDocument Then
            If Not GlobalApp.ClientData.ImportDoc(filepath, Subject.Text, _productID, _taskID, False, Date.MinValue) Then
                crmDBA.DataAccess.LogError("WordView - Document save failed " & _filename)
            Else
                Kill(_filename)
            End If
        End If
        _saveonexit = True
    End Sub

    Private Sub FieldsTree_AfterSelect(ByVal sender As Object, _
                                       ByVal e As System.Windows.Forms.TreeViewEventArgs) _
                                       Handles FieldsTree.AfterSelect

        ' Table nodes carry no tag and are skipped. A column node's tag is the <<TABLE.COLUMN>>
        ' marker in template mode and the merged value otherwise, so clicking inserts that text at
        ' the caret.
        If e.Action = TreeViewAction.ByMouse And CStr(e.Node.Tag) <> "" Then
            TXTextControl1.Selection.Text = CStr(e.Node.Tag)
            TXTextControl1.Focus()
        End If
    End Sub

    Public Sub LoadDoc()
        LoadFile(_filename)
    End Sub
    ''' <summary>
    ''' The extension after the last dot picks the format. "letter.DOCX" gives "DOCX" and loads as
    ''' Open XML. A name with no dot has LastIndexOf -1, so the whole name is compared and it loads
    ''' as WordprocessingML, as does every other extension.
    ''' </summary>
    Private Sub LoadFile(ByVal filename As String)
        Dim start As Integer
        Dim ext As String

        Dim loadsettings As New TXTextControl.LoadSettings()


        ext = filename.Substring(filename.LastIndexOf(".") + 1)
        If String.Compare(ext, "DOCX", True) = 0 Then
            TXTextControl1.Load(filename, TXTextControl.StreamType.OpenXMLFormat, loadsettings)
        Else
            TXTextControl1.Load(filename, TXTextControl.StreamType.WordprocessingML, loadsettings)
        End If
        ' Page margins and size are copied from the load settings only when the control reports a
        ' loaded file name.
        If loadsettings.LoadedFile <> "" Then
            TXTextControl1.PageMargins = loadsettings.PageMargins
            TXTextControl1.PageSize = loadsettings.PageSize
        End If

        ' Each bare Chr(168) or Chr(254) character is replaced by a TextField holding the same
        ' character in Wingdings. Only a TextField raises TextFieldClicked, which toggles between
        ' the two characters. The search restarts from the last hit plus 4.
        While (TXTextControl1.Find(Chr(168), start) <> -1)
            start = TXTextControl1.Find(Chr(168), start)
            TXTextControl1.Selection.FontName = "Wingdings"
            TXTextControl1.Selection.Text = ""
            TXTextControl1.Selection.Length = 0
            TXTextControl1.TextFields.Add(New TXTextControl.TextField(Chr(168)))
            start = start + 4
        End While

        start = 0
        While (TXTextControl1.Find(Chr(254), start) <> -1)
            start = TXTextControl1.Find(Chr(254), start)
            TXTextControl1.Selection.FontName = "Wingdings"
            TXTextControl1.Selection.Text = ""
            TXTextControl1.Selection.Length = 0
            TXTextControl1.TextFields.Add(New TXTextControl.TextField(Chr(254)))
            start = start + 4
        End While

        ' Runs last so that field names inside the loaded text are renamed before DoMerge looks
        ' for markers.
        MigrateOldFieldNames()
    End Sub

    Private Sub MigrateOldFieldNames()
        Dim names As New List(Of OldNameNewName)
        With names
            .Add(New OldNameNewName("FFMORTGAGE.PREV_CREDIT_ISSUES", "CLIENT2.PREV_CREDIT_ISSUES"))
            .Add(New OldNameNewName("FFMORTGAGE.PREV_MORTGAGE_REFUSED", "CLIENT2.PREV_MORTGAGE_REFUSED"))
            .Add(New OldNameNewName("FFMORTGAGE.PREV_CCJ", "CLIENT2.PREV_CCJ"))
            .Add(New OldNameNewName("FFMORTGAGE.PREV_BANKRUPT", "CLIENT2.PREV_BANKRUPT"))
            .Add(New OldNameNewName("FFMORTGAGE.PREV_ARREARS", "CLIENT2.PREV_ARREARS"))
        End With

        For Each namePair As OldNameNewName In names
            Dim start As Integer = 0
            ' Find searches from the start each time and selects the match, so setting
            ' Selection.Text replaces it. The loop ends once Find returns -1 because no old name
            ' is left.
            Do While start >= 0
                start = TXTextControl1.Find(namePair.OldName)
                If start >= 0 Then
                    TXTextControl1.Select(start, namePair.OldName.Length)
                    TXTextControl1.Selection.Text = namePair.NewName
                End If
            Loop
        Next
    End Sub

    ''' <summary>
    ''' Pairs a field name found in older documents with the name it is rewritten to.
    ''' </summary>
    Private Structure OldNameNewName
        Public OldName As String
        Public NewName As String

        Public Sub New(ByVal pOldName As String, ByVal pNewName As String)
            OldName = pOldName
            NewName = pNewName
        End Sub
    End Structure

    Public Sub DoMerge()
        ' With no DataSet the field tree is left as it is and nothing is merged, highlighted or
        ' listed.
        If _dataset Is Nothing Then Exit Sub

        Dim start As Integer, c As DataColumn, t As DataTable, tnode As TreeNode, colNode As TreeNode
        Dim newtag As String, textvalue As String

        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        FieldsTree.BeginUpdate()
        FieldsTree.Nodes.Clear()

        For Each t In _dataset.Tables()
            ' Tables named "Remove..." never appear. In template mode empty tables still list
            ' their columns so markers can be inserted. In other modes only tables with rows are
            ' merged.
            If (_runmode = RunMode.TemplateEdit Or t.Rows.Count > 0) And Not t.TableName.StartsWith("Remove") Then
                tnode = New TreeNode
                tnode.Text = t.TableName

                For Each c In t.Columns()
                    If c.ColumnName <> "UID" Then
                        colNode = New TreeNode
                        ' The marker is upper-cased. Table Client, column Name gives
                        ' "<<CLIENT.NAME>>", which is the exact text searched for below.
                        newtag = UCase("<<" & t.TableName & "." & c.ColumnName & ">>")
                        textvalue = String.Empty
                        ' Only the first row of each table is used. DBNull and an empty table both
                        ' merge as an empty string.
                        If t.Rows.Count > 0 Then
                            If t.Rows(0).Item(c) Is DBNull.Value Then
                                textvalue = ""
                            Else
                                textvalue = CStr(t.Rows(0).Item(c))
                                ' A value containing "/" that IsDate accepts is rewritten as the
                                ' day number, GetDaySuffix's suffix for that day, the full month
                                ' name ("MMMMM" yields the full name), and the year.
                                If textvalue.IndexOf("/") <> -1 AndAlso IsDate(textvalue) Then
                                    Dim d As Date = CDate(textvalue)

                                    textvalue = d.Day.ToString & crmDBA.DataAccess.GetDaySuffix(d.Day) & " " & d.ToString("MMMMM") & " " & d.Year.ToString
                                End If
                            End If
                        End If

                        If _runmode = RunMode.TemplateEdit Then 'template edit add field marker to tag area
                            colNode.Tag = newtag
                        Else 'normal edit try to merge
                            Try
                                ' Find selects each hit, so assigning Selection.Text replaces
                                ' every occurrence of the marker, one per pass, until Find returns
                                ' -1.
                                Do
                                    start = TXTextControl1.Find(newtag)
                                    If start <> -1 Then
                                        TXTextControl1.Selection.Text = textvalue
                                    End If
                                Loop Until start = -1
                            Catch ex As Exception
                                ' A failed replacement is logged and merging goes on with the next
                                ' column.
                                crmDBA.DataAccess.LogError("Error replacing - " & newtag & " with " & textvalue & vbCrLf & ex.Message)
                            End Try

                            colNode.Tag = textvalue
                        End If

                        colNode.Text = c.ColumnName
                        tnode.Nodes.Add(colNode)
                    End If
                Next
                FieldsTree.Nodes.Add(tnode)
            End If
        Next

        FieldsTree.EndUpdate()

        ' Each pass removes the first "<<" through the next ">>". With "<<" at 10 and ">>" at 20,
        ' it selects 10 with length 12, covering both brackets. It stops when no "<<" remains or
        ' one has no closing ">>".
        If _runmode <> RunMode.TemplateEdit And _cleannotused Then
            start = TXTextControl1.Find("<<")
            While start <> -1
                Dim eEnd As Integer = TXTextControl1.Find(">>", start)
                If eEnd = -1 Then Exit While
                TXTextControl1.Select(start, eEnd - start + 2)
                TXTextControl1.Selection.Text = ""
                start = TXTextControl1.Find("<<")
            End While
        End If

        ' Highlighting changes the text's appearance and must come before ShowInserts, which only
        ' reads the text and rebuilds List1.
        If _runmode <> RunMode.TemplateEdit Then
            HighlightInserts()
            ShowInserts()
        End If

        Windows.Forms.Cursor.Current = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Finds each "[insert" case-insensitively and takes the text up to the next "]". For "Dear
    ''' [Insert name] ok", instart is 5 and "]" is 12 places on, so inend is 13. Text is "[Insert
    ''' name]" and DisplayText is "Insert name". A "[insert" with no later "]" is skipped.
    ''' </summary>
    Public Sub ShowInserts()
        Dim txt As String = TXTextControl1.Text
        Dim instart As Integer = -1, inend As Integer = 0
        Dim InsertItem As Insert

        List1.Items.Clear()
        List1.BeginUpdate()

        Do
            instart = txt.ToLower.IndexOf("[insert", instart + 1)
            If instart > -1 Then
                inend = txt.Substring(instart).IndexOf("]") + 1
                If inend > 0 Then
                    InsertItem = New Insert
                    InsertItem.DisplayText = txt.Substring(instart + 1, inend - 2)
                    InsertItem.Text = txt.Substring(instart, inend)
                    List1.Items.Add(InsertItem)
                End If
            End If
        Loop Until instart = -1
        List1.EndUpdate()

        ' The insert panel is shown only while at least one placeholder is outstanding.
        PanelInsert.Visible = List1.Items.Count > 0 And True
    End Sub

    ''' <summary>
    ''' Shades each "[Insert ... ]" span yellow and then restores the control's back colour on the
    ''' opening bracket, and on the closing bracket and the character after it. Undo history is
    ''' cleared on exit, so the shading can't be undone by the user.
    ''' </summary>
    Private Sub HighlightInserts()
        Dim instart As Integer = -1, inend As Integer, i As Insert
        Do
            With TXTextControl1
                instart = .Find("[Insert", instart + 1, TXTextControl.FindOptions.WholeWordOnly)
                If instart = -1 Then
                    TXTextControl1.ClearUndo()
                    Exit Sub
                End If
                inend = .Find("]", instart, TXTextControl.FindOptions.WholeWordOnly)
                If inend = -1 Then
                    TXTextControl1.ClearUndo()
                    Exit Sub
                End If
                i = New Insert()

                .Select(instart, (inend - instart) + 1)
                .Selection.TextBackColor = Color.Yellow
                .Select(instart, 1) '[
                .Selection.TextBackColor = TXTextControl1.BackColor
                .Select(inend, 2) ']
                .Selection.TextBackColor = TXTextControl1.BackColor
                .Selection.Length = 0

            End With
        Loop

    End Sub
    ''' <summary>
    ''' Handles paired markers &lt;BOLD&gt;...&lt;BOLD&gt;, &lt;RED&gt;...&lt;RED&gt; and
    ''' &lt;LIST&gt;...&lt;LIST&gt;. Each pair is selected from the opening tag through the closing
    ''' tag: "&lt;BOLD&gt;Hi&lt;BOLD&gt;" at 0 selects 14 characters. The selection is formatted and
    ''' then the tag text is stripped from it.
    ''' </summary>
    Public Sub Highlight()
        Dim bOK As Boolean
        Dim index As Integer = 0
        Dim sPos As Integer
        Dim ePos As Integer

        bOK = True
        ' Each pass searches from the start again, so it repeats until no tag is left. An
        ' unmatched opening tag shows a message and ends that tag's loop, leaving the tag in the
        ' text.
        While bOK
            With TXTextControl1
                index = .Find("<BOLD>")
                If index = -1 Then
                    bOK = False

                Else
                    sPos = .Find("<BOLD>", index + 4)
                    If sPos = -1 Then
                        DataAccess.MsgBox("No ending <BOLD> found", MsgBoxStyle.Information, "The Key")
                        bOK = False
                    Else
                        .Select(index, (sPos - index + 6))
                        .Selection.Bold = True
                        .Selection.Text = .Selection.Text.Replace("<BOLD>", "")
                    End If

                End If
            End With
        End While

        bOK = True
        While bOK
            With TXTextControl1
                index = .Find("<RED>")
                If index = -1 Then
                    bOK = False
                Else
                    ePos = .Find("<RED>", index + 3)
                    If ePos = -1 Then
                        DataAccess.MsgBox("No ending <RED> found", MsgBoxStyle.Information, "The Key")
                        bOK = False
                    Else
                        .Select(index, (ePos - index + 5))
                        .Selection.ForeColor = Color.Red
                        .Selection.Text = .Selection.Text.Replace("<RED>", "")
                    End If

                End If
            End With
        End While

        bOK = True
        While bOK
            With TXTextControl1
                index = .Find("<LIST>")
                If index = -1 Then
                    bOK = False
                Else
                    ePos = .Find("<LIST>", index + 4)
                    If ePos = -1 Then
                        DataAccess.MsgBox("No ending <LIST> found", MsgBoxStyle.Information, "The Key")
                        bOK = False
                    Else
                        .Select(index, (ePos - index + 6))
                        .Selection.ListFormat.Type = TXTextControl.ListType.Bullet
                        .Selection.Text = .Selection.Text.Replace("<LIST>", "")
                    End If

                End If
            End With
        End While
        ' Undo history is cleared before the placeholders are re-highlighted and relisted against
        ' the reformatted text.
        TXTextControl1.ClearUndo()
        HighlightInserts()
        ShowInserts()

    End Sub

    ''' <summary>
    ''' Replaces every occurrence by repeated Find calls from the start, each of which selects its
    ''' hit. It returns True once no occurrence is left.
    ''' </summary>
    Public Function Replace(ByVal sFind As String, ByVal sReplace As String) As Boolean
        Dim bOK As Boolean
        Dim index As Long = 0
        bOK = True
        While bOK
            With TXTextControl1
                index = .Find(sFind)

                If index = -1 Then
                    bOK = False
                Else
                    .Selection.Text = sReplace

                End If
            End With
        End While

        Replace = True

    End Function

    Private Sub EmailText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmailText.Click
        If _runmode <> RunMode.TemplateEdit AndAlso AreManualFieldsComplete() = False Then Exit Sub
        SendEmail(False)
    End Sub

    ''' <summary>
    ''' The control saves HTML only to a file, so the document goes to a temp file that is read back
    ''' as a string and deleted. Images are written to the system temp folder.
    ''' </summary>
    Private Function GetDocAsHTML() As String
        Dim s As New TXTextControl.SaveSettings
        s.CssSaveMode = TXTextControl.CssSaveMode.UseCssStyles
        s.DocumentAccessPermissions = TXTextControl.DocumentAccessPermissions.PermitAllDocumentPrivileges

        s.ImageSavePath = My.Computer.FileSystem.SpecialDirectories.Temp
        Dim temp As String = My.Computer.FileSystem.GetTempFileName(), outstring As String
        TXTextControl1.Save(temp, TXTextControl.StreamType.HTMLFormat, s)
        outstring = My.Computer.FileSystem.ReadAllText(temp)
        My.Computer.FileSystem.DeleteFile(temp)
        s = Nothing

        Return outstring
    End Function

    Public Sub SendEmail(ByVal SendNow As Boolean)
        GlobalApp.Outlook.CreateEmail(_email, Subject.Text, GetDocAsHTML(), "", _productID, _taskID, SendNow)
        ' Marking the document saved stops the close prompt after an email was produced.
        _saved = True
    End Sub

    Private Sub EmailDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmailDoc.Click
        If _runmode <> RunMode.TemplateEdit AndAlso AreManualFieldsComplete() = False Then Exit Sub
        Try

            Dim attachPath As String = _filename
            ' A read-only document is not written over. A PDF with the same name and a .pdf
            ' extension is made and attached. Otherwise the file is saved in place in the format
            ' its extension picks, as in SaveFile.
            If Read_Only = True Then
                'file read only too so change to save as pdf
                attachPath = System.IO.Path.ChangeExtension(_filename, ".pdf")
                TXTextControl1.Save(attachPath, TXTextControl.StreamType.AdobePDF)
            Else
                Dim ext As String = _filename.Substring(_filename.LastIndexOf(".") + 1)
                If String.Compare(ext, "DOCX", True) = 0 Then
                    TXTextControl1.Save(_filename, TXTextControl.StreamType.OpenXMLFormat)
                Else
                    TXTextControl1.Save(_filename, TXTextControl.StreamType.WordprocessingML)
                End If
            End If
            GlobalApp.Outlook.CreateEmail(_email, Subject.Text, "", attachPath, _productID, _taskID, False)
        Catch ex As Exception
            DataAccess.MsgBox("Error - " & ex.Message, MsgBoxStyle.Information, "The Key")
        End Try
    End Sub
    ''' <summary>
    ''' List1 holds the placeholders still unfilled, so any entry counts as incomplete.
    ''' </summary>
    Private Function AreManualFieldsComplete() As Boolean
        'tests to see if all fast insert fields completed before word doc saved
        If List1.Items.Count > 0 Then
            crmDBA.DataAccess.MsgBox("Please ensure all manual entry fields have been completed before proceeding", MsgBoxStyle.Information, "The Key")
            Return False
        End If
        Return True
    End Function

    Private Sub SaveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveDoc.Click
        If SaveFile() Then _saveonexit = True
    End Sub

    ''' <summary>
    ''' Saves, then passes the file to MSWordModule.MSWordFunc with this form disabled, then reloads
    ''' the file. Each attempt waits one second. Failures 1 to 5 only count up, so there are six
    ''' automatic tries. After that, each failure asks Retry or Cancel, and Retry tries again with
    ''' the count still at 5.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        If SaveFile() = False Then Exit Sub
        Me.Enabled = False
        MSWordModule.MSWordFunc(_filename, False)
        Me.Enabled = True

        'reload into textcontrol
        Dim attempt As Integer
        While attempt < 6
            Try
                Threading.Thread.Sleep(1000)
                LoadFile(_filename)
                Exit While
            Catch ex As Exception
                If attempt < 5 Then
                    attempt += 1
                Else
                    If crmDBA.DataAccess.MsgBox("Error loading word doc, (Please check word has closed) " & ex.Message, MsgBoxStyle.RetryCancel, "The Key") = MsgBoxResult.Retry Then
                        Continue While
                    End If
                    Exit While
                End If

            End Try

        End While
    End Sub

    Private Sub WordView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetUp()

        Label1.Visible = Subject.Visible
        ' In read-only mode outside template editing, Panel4 is hidden.
        If _runmode <> RunMode.TemplateEdit AndAlso Me.Read_Only Then
            Panel4.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' The placeholder check applies here only when saving as PDF outside template mode. A plain
    ''' save goes ahead with placeholders outstanding.
    ''' </summary>
    Private Function SaveFile() As Boolean
        'tests to see if all fast insert fields completed before word doc saved
        If _runmode <> RunMode.TemplateEdit AndAlso _saveaspdf AndAlso AreManualFieldsComplete() = False Then Return False

        Try
            ' Same extension rule as LoadFile: "docx", ignoring case, saves as Open XML and
            ' everything else saves as WordprocessingML.
            Dim ext As String = _filename.Substring(_filename.LastIndexOf(".") + 1)
            If String.Compare(ext, "DOCX", True) = 0 Then
                TXTextControl1.Save(_filename, TXTextControl.StreamType.OpenXMLFormat)
            Else
                TXTextControl1.Save(_filename, TXTextControl.StreamType.WordprocessingML)
            End If
            Return True
        Catch ex As Exception
            DataAccess.MsgBox("Error - " & ex.Message, MsgBoxStyle.Information, "The Key")
            Return False
        End Try
    End Function
    Public Function SaveFileAsPDF(ByVal filename As String) As Boolean
        Try
            TXTextControl1.Save(filename, TXTextControl.StreamType.AdobePDF)
            Return True
        Catch ex As Exception
            DataAccess.MsgBox("Error - " & ex.Message, MsgBoxStyle.Information, "The Key")
            Return False
        End Try
    End Function


    Private Sub LinkRefresh_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkRefresh.LinkClicked
        ShowInserts()
    End Sub

    ''' <summary>
    ''' Walks List1 in order, starting each search one past the previous hit, and selects the entry
    ''' whose span strictly contains the caret. If no entry contains it, nothing is selected. Search
    ''' texts are capped by GetReasonableLengthSearchString.
    ''' </summary>
    Private Sub TrackListItems()
        Dim pos As Integer = -1
        List1.SelectedIndex = -1
        Dim ins As Insert
        For Each ins In List1.Items
            pos = TXTextControl1.Find(GetReasonableLengthSearchString(ins.Text), pos + 1, TXTextControl.FindOptions.WholeWordOnly)
            If TXTextControl1.InputPosition.TextPosition > pos AndAlso TXTextControl1.InputPosition.TextPosition < pos + ins.Text.Length Then
                List1.SelectedItem = ins
                Exit For
            End If
        Next
    End Sub


    Private Sub TXTextControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTextControl1.Click

        If _runmode <> RunMode.TemplateEdit Then
            TrackListItems()
        End If
    End Sub

    Private Sub TXTextControl1_TextFieldClicked(ByVal sender As System.Object, ByVal e As TXTextControl.TextFieldEventArgs) Handles TXTextControl1.TextFieldClicked
        ' Only single-character fields toggle: Chr(168) becomes Chr(254) and back. Other text
        ' fields are left alone.
        If e.TextField.Text.Length = 1 Then
            If e.TextField.Text = Chr(168) Then
                e.TextField.Text = Chr(254)
                Exit Sub
            End If
            If e.TextField.Text = Chr(254) Then
                e.TextField.Text = Chr(168)
                Exit Sub
            End If
        End If
    End Sub

    Public ReadOnly Property DocumentText() As String
        Get
            ' Returns an empty string when the control is not there.
            If TXTextControl1 IsNot Nothing Then
                Return TXTextControl1.Text
            End If
            Return String.Empty
        End Get
    End Property


#Region "textbox  use"

    Public Sub MergeHtmlDocument(ByVal htmldocument As DocumentsRow)
        ' LoadDoc is expected to place the file in the temp path as DocRef.ext, which is then
        ' appended as HTML with its section breaks removed.
        If GlobalApp.ClientData.LoadDoc(htmldocument, False) Then
            TXTextControl1.Append(GlobalApp.GetTempPath() & htmldocument.DocRef & "." & htmldocument.ext, TXTextControl.StreamType.HTMLFormat, TXTextControl.AppendSettings.RemoveSectionBreaks)
        Else
            crmDBA.DataAccess.MsgBox("bad", MsgBoxStyle.Information, "The Key")
        End If
    End Sub

#End Region

    Private Sub MenuInsertCheckBox_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuInsertCheckBox.Click
        With TXTextControl1
            Dim textfieldtext As String, sizedxfrom As Integer, beginpos As Integer, textfield As TXTextControl.TextField

            If .Selection.Length > 0 Then .Selection.Length = 0
            beginpos = .Selection.Start
            ' Mid is 1-based, so Start and Start+1 are the characters before and after the caret.
            ' The check is skipped at position 0, where Mid with a start of 0 would throw.
            If .Selection.Start > 0 Then
                If Mid(.Text, .Selection.Start + 1, 1) = Chr(168) Or Mid(.Text, .Selection.Start, 1) = Chr(168) Or Mid(.Text, .Selection.Start + 1, 1) = Chr(254) Or Mid(.Text, .Selection.Start, 1) = Chr(254) Then
                    DataAccess.MsgBox("Checkbox already found here!", MsgBoxStyle.Information, "Cannot Insert Checkbox!")
                    Exit Sub
                End If
            End If

            ' The font name and size in use are kept so that the text typed after the checkbox
            ' returns to them.
            textfieldtext = .Selection.FontName
            sizedxfrom = .Selection.FontSize

            .Selection.FontName = "Wingdings"

            ' The checkbox is a TextField so that TextFieldClicked can toggle it. It starts as
            ' Chr(168) in Wingdings at size 16, followed by a space field.
            textfield = New TXTextControl.TextField(Chr(168))
            textfield.Name = "test"
            .TextFields.Add(textfield)

            .Selection.FontSize = 16
            .TextFields.Add(New TXTextControl.TextField(" "))
            .Selection.Start -= 1
            .Selection.Length = 0
            .Selection.Start += 1
            .Selection.FontName = textfieldtext
            .Selection.FontSize = sizedxfrom
        End With
    End Sub

    Private Sub MenuInsertQuestion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuInsertQuestion.Click
        ' Adds the placeholder text that ShowInserts and HighlightInserts look for.
        TXTextControl1.Selection.Text = "[Insert ]"
        TXTextControl1.Selection.Start += 6
    End Sub

    Public Property Read_Only() As Boolean
        Get
            Return _readonly
        End Get
        Set(ByVal Value As Boolean)
            _readonly = Value
            Button2.Visible = Not Value
        End Set
    End Property

    Private Sub TXTextControl1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXTextControl1.KeyPress
        ' Swallows typed characters in read-only mode. KeyDown separately swallows the other
        ' non-Ctrl keys.
        If Me.Read_Only Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Compares the whole key data, so a modified key such as Shift+Left is not an arrow key here.
    ''' </summary>
    Private Shared Function IsArrowKey(ByVal value As Keys) As Boolean
        Select Case value
            Case Keys.Left, _
                 Keys.Right

                Return True
        End Select

        Select Case value
            Case Keys.Up, _
                 Keys.Down

                Return True
        End Select

        Return False
    End Function

    Private Shared Function IsNonInputKey(ByVal value As Keys) As Boolean
        Dim isValid As Boolean = False

        Dim KeyCode As Integer = CInt(value)
        ' F1 to F12 are tested as one range because their key codes are contiguous. Navigation,
        ' modifier and lock keys then count as non-input. Like IsArrowKey, it matches only
        ' unmodified keys.
        If KeyCode >= Keys.F1 AndAlso KeyCode <= Keys.F12 Then
            isValid = True
        Else
            Select Case value
                Case Keys.ControlKey, _
                     Keys.RControlKey

                    isValid = True
            End Select

            Select Case value
                Case Keys.Home

                    isValid = True
            End Select

            Select Case value
                Case Keys.Prior, _
                     Keys.Next, _
                     Keys.End, _
                     Keys.CapsLock, _
                     Keys.ShiftKey, _
                     Keys.Alt, _
                     Keys.Escape, _
                     Keys.Up, _
                     Keys.Down, _
                     Keys.Left, _
                     Keys.Right, _
                     Keys.Scroll, _
                     Keys.Pause, _
                     Keys.Insert

                    isValid = True
            End Select
        End If

        Return isValid


    End Function

    Private Sub TXTextControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TXTextControl1.KeyDown
        If _runmode <> RunMode.TemplateEdit Then
            If e.Control Then
                ' Ctrl+Z undoes and rebuilds List1 from the text. The caret is saved and put back,
                ' and the key is marked handled.
                If e.KeyCode = Keys.Z Then
                    TXTextControl1.Undo()
                    Dim pos As Integer = TXTextControl1.InputPosition.TextPosition
                    ShowInserts()
                    TXTextControl1.InputPosition = New TXTextControl.InputPosition(pos)
                    e.Handled = True
                End If
            ElseIf Me.Read_Only Then
                e.Handled = True
            Else
                ' Left with a placeholder selected searches for that placeholder starting its own
                ' length before the caret and moves the caret to the hit.
                If e.KeyData = Keys.Left Then
                    Dim ins As Insert = GetCurrentInsertItem()
                    If ins IsNot Nothing Then
                        TXTextControl1.InputPosition = New TXTextControl.InputPosition(TXTextControl1.Find(ins.Text, TXTextControl1.InputPosition.TextPosition - ins.Text.Length, TXTextControl.FindOptions.WholeWordOnly))
                    End If
                ElseIf IsNonInputKey(e.KeyData) = False Then
                    Dim ins As Insert = Nothing
                    If List1.SelectedItem IsNot Nothing Then
                        ins = CType(List1.SelectedItem, Insert)
                        ins.Text = GetReasonableLengthSearchString(ins.Text)
                    End If


                    ' Uses the selected list entry if its (capped) text equals the current
                    ' selection, ignoring case, and otherwise looks the selection up in List1. A
                    ' match is removed from List1 because the key about to be typed replaces the
                    ' placeholder.
                    If (ins Is Nothing) OrElse String.Compare(ins.Text, TXTextControl1.Selection.Text, True) <> 0 Then
                        ins = FindInsertItem(TXTextControl1.Selection.Text)

                        If ins IsNot Nothing Then
                            ins.Text = GetReasonableLengthSearchString(ins.Text)
                        End If
                    End If

                    If ins IsNot Nothing AndAlso String.Compare(ins.Text, TXTextControl1.Selection.Text, True) = 0 Then
                        List1.Items.Remove(ins)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub MenuItemUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemUndo.Click
        TXTextControl1.Undo()
    End Sub

    Private Sub MenuItemCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemCut.Click
        TXTextControl1.Cut()
    End Sub

    Private Sub MenuItemCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemCopy.Click
        TXTextControl1.Copy()
    End Sub

    Private Sub MenuItemPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemPaste.Click
        TXTextControl1.Paste()
    End Sub

    Private Sub mnuFormat_Character_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenu_Text_Character.Click
        TXTextControl1.FontDialog()
    End Sub

    Private Sub mnuFormat_Paragraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenu_Text_Paragraph.Click
        TXTextControl1.ParagraphFormatDialog()
    End Sub

    Private Sub ContextMenu_Text_BulletsAndNumbering_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenu_Text_BulletsAndNumbering.Click
        TXTextControl1.ListFormatDialog()
    End Sub

    ''' <summary>
    ''' Returns the first entry whose text equals the given text, ignoring case, or Nothing.
    ''' </summary>
    Private Function FindInsertItem(ByVal text As String) As Insert
        Dim foundItem As Insert = Nothing

        For Each item As Insert In List1.Items
            If String.Compare(item.Text, text, True) = 0 Then
                foundItem = item
                Exit For
            End If
        Next

        Return foundItem
    End Function

    Private Sub TXTextControl1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TXTextControl1.KeyUp
        If _runmode <> RunMode.TemplateEdit Then
            If e.Control Then
                If e.KeyCode = Keys.Z Then

                    e.Handled = True
                End If
            ElseIf WordView.IsArrowKey(e.KeyData) AndAlso Not IsInsertItemSelected() Then
                TrackListItems()
            End If
        End If
    End Sub

    Private Function GetCurrentInsertItem() As Insert
        Dim currentInsertItem As Insert = Nothing

        If List1.SelectedItem IsNot Nothing Then
            currentInsertItem = CType(List1.SelectedItem, Insert)
        End If

        Return currentInsertItem
    End Function

    Private Function IsInsertItemSelected() As Boolean
        Dim result As Boolean = False

        If List1.SelectedItem IsNot Nothing Then
            Dim itm As Insert = CType(List1.SelectedItem, Insert)

            If String.Compare(TXTextControl1.Selection.Text, itm.Text, True) = 0 Then
                result = True
            End If
        End If

        Return result
    End Function

    ''' <summary>
    ''' Find selects the placeholder in the editor. In read-only mode the user is asked for its
    ''' text; a non-empty answer replaces it, and List1 is then rebuilt so the filled placeholder
    ''' drops out.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        TXTextControl1.Focus()

        Try
            Dim sKey As Insert
            sKey = CType(List1.SelectedItem, Insert)

            With TXTextControl1
                .Find(GetReasonableLengthSearchString(sKey.Text))
            End With

            If Me.Read_Only Then
                ' prompt
                Dim result As String = InputBox(sKey.Text, "Complete text")
                If result.Length > 0 Then
                    TXTextControl1.Selection.Text = result
                    ShowInserts()
                End If
            End If

        Catch err As Exception
            ' Every exception, including one raised when the list selection has just been cleared,
            ' is swallowed. Only insufficient-memory errors are logged.
            If err.Message.IndexOf("Insufficient memory") <> -1 Then
                crmDBA.DataAccess.LogError("The Key has experienced an error due to insufficient memory please quit The Key and then log back in again")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Texts longer than maxSearchTextLength are cut to their first maxSearchTextLength - 1
    ''' characters, so a 120-character placeholder is searched by its first 89. The result is used
    ''' both for searching and for comparing with the selection.
    ''' </summary>
    Private Shared Function GetReasonableLengthSearchString(ByVal value As String) As String
        ' capping max allowed length of search string
        If value.Length > maxSearchTextLength Then
            Return value.Substring(0, maxSearchTextLength - 1)
        Else
            Return value
        End If
    End Function

    Const maxSearchTextLength As Integer = 90

    Private Sub ContextMenu_BackColour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenu_BackColour.Click

        Dim dlg As New ColorDialog()
        ' ColorDialog's CustomColors takes BGR integers, so the current back colour is converted
        ' to seed the first custom slot.
        dlg.CustomColors = New Int32() {ColorToBGR(TXTextControl1.Selection.TextBackColor)}
        dlg.Color = TXTextControl1.Selection.TextBackColor

        ' get modal dialog and list of custom colors by showing the dialog
        If (dlg.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            TXTextControl1.Selection.TextBackColor = dlg.Color
        End If
    End Sub

    Private Function ColorToBGR(ByVal color As Color) As Integer
        ' Blue goes in the high byte and red in the low byte: red (255,0,0) gives 255, and blue
        ' (0,0,255) gives 16711680.
        Return CInt(color.B) * 65536 + CInt(color.G) * 256 + CInt(color.R)
    End Function

End Class
