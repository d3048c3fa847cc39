' Holds the Client class's work-list, notes, complaint and document operations, all working on
' rows of the in-memory DB dataset for the current m_ClientRef. Work lists are copied from
' template items into ClientAdmin rows, and only one item at a time carries a task:
' CreateAdminItems tasks the first item, and CompleteAdmin stamps an item and then tasks the next
' open one through CreateAdminTask. Notes are built by copying every note into a working table,
' removing rows through a series of filters, then rendering what remains newest first. Documents
' become Documents rows whose files are written to the temp path under their DocRef.
Imports System.IO

Partial Public Class Client

    ''' <summary>
    ''' Returns False without changes when the product is missing, unsaved (empty Type), has no
    ''' matching template, has an empty template, or already has this work list. Otherwise one
    ''' ClientAdmin row is added per template item, in SEQ order.
    ''' </summary>
    Public Function CreateAdminItems(ByVal productID As String, ByVal templateName As String) As Boolean
        Dim ProductRec As ClientDataSet.ClientProductsRow
        Dim ClientAdminRec As ClientDataSet.ClientAdminRow
        Dim NewAdminRec As ClientDataSet.ClientAdminRow
        Dim TemplateID As String
        Dim Templates() As UserData.AdminTemplateItemsRow
        Dim templaterec As DataRow
        Dim IsCompliance As Boolean
        Dim FirstTask As Boolean
        Dim FollowupDays As Integer
        Dim key As String

        ProductRec = DB.ClientProducts.FindByClientRefID(m_ClientRef, productID)
        If IsNothing(ProductRec) Then Return False
        If ProductRec.Type = String.Empty Then
            MsgBox("Work list " & templateName & " can not be added at this time, please save the product and then try again.", MsgBoxStyle.Information, "The Key")
            Return False
        End If
        TemplateID = GetTemplateID(templateName, ProductRec)
        If TemplateID = "" Then Return False

        Templates = m_UserData.AdminTemplateItems.Select("templateID = " & dbS(TemplateID), "SEQ")
        If IsNothing(Templates) OrElse Templates.Length = 0 Then
            MsgBox("Template contains no tasks", MsgBoxStyle.Information, "The Key")
            Return False
        End If

        ' A work list is identified by GroupName plus ProductID, so a second copy of the same
        ' template on one product is refused; deleted rows are skipped because they are still in
        ' the table until saved.
        For Each ClientAdminRec In DB.ClientAdmin
            If ClientAdminRec.RowState <> DataRowState.Deleted AndAlso _
                (ClientAdminRec.GroupName = templateName And ClientAdminRec.ProductID = productID) Then
                MsgBox("This work list has already been added", MsgBoxStyle.Information, "The Key")
                Return False
            End If
        Next

        FirstTask = True
        For Each templaterec In Templates
            IsCompliance = CBool(templaterec("compliance"))
            If templaterec("Follow_Up_Days") Is DBNull.Value Then
                FollowupDays = 0
            Else
                FollowupDays = templaterec("Follow_Up_Days")
            End If
            ' Prefixing the two-digit sequence keeps IDs in template order when sorted as text,
            ' e.g. seq 7 gives "07" followed by a unique key, which sorts before "12…" for seq 12.
            key = Format(templaterec("seq"), "00") & uniqueKey()
            NewAdminRec = DB.ClientAdmin.NewClientAdminRow
            With NewAdminRec
                .ClientRef = m_ClientRef
                .ProductID = productID
                .ID = key
                .Description = dbnonull(templaterec("Description"))
                .DocRef = dbnonull(templaterec("DocRef"))
                .Follow_Up_Days = FollowupDays
                .Status = ""
                .TaskID = ""
                .GroupName = templateName
                .Compliance = IsCompliance
                .ProductStatus = dbnonull(templaterec("ProductStatus"))
                .UID = uniqueKey()
                .Last_Modified_Date = Now
                .Created_Date = Now
                .Last_Modified_By = m_UserRef
                .Created_By = m_UserRef
            End With
            DB.ClientAdmin.AddClientAdminRow(NewAdminRec)
            ' Only the first item gets a task now; later items are tasked one by one as
            ' CompleteAdmin finishes the item before them.
            If FirstTask Then
                CreateAdminTask(NewAdminRec, ProductRec)
                FirstTask = False
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' A completeDate of midnight on the default date means "not supplied" and is replaced by
    ''' today. An item whose Status already parses as a date counts as completed, so calling this
    ''' twice does nothing the second time.
    ''' </summary>
    Public Sub CompleteAdmin(ByVal productID As String, ByVal adminRef As String, ByVal SkipItem As Boolean, Optional ByVal completeDate As Date = #12:00:00 AM#)
        Dim AdminRec As ClientDataSet.ClientAdminRow
        Dim PolicyDetailsRec As ClientDataSet.MortgageDetailsRow
        Dim ProductRec As ClientDataSet.ClientProductsRow
        Dim adminRecs() As ClientDataSet.ClientAdminRow
        Dim Loopindex As Integer


        AdminRec = DB.ClientAdmin.FindByClientRefProductIDID(m_ClientRef, productID, adminRef)
        If AdminRec Is Nothing Then Exit Sub
        If IsDate(AdminRec.Status) Then Exit Sub

        ProductRec = DB.ClientProducts.FindByClientRefID(m_ClientRef, productID)

        If SkipItem Then
            ' "n/a" marks a skipped item; it is not a date, yet being non-empty it still lets the
            ' next-item search below pass over it.
            AdminRec.Status = "n/a"
        Else
            If completeDate = #12:00:00 AM# Then completeDate = Today
            ' Storing the date as text is what makes the IsDate check above recognise the item as
            ' done.
            AdminRec.Status = completeDate.ToShortDateString
            ' Once new business is complete, the sub ends here, so neither the product status nor
            ' the next item's task is touched.
            If Not ProductRec.IsNewBusinessCompleteNull Then
                Exit Sub
            End If
            ' When isTelbeRel() is true, the product status and milestone dates are left
            ' unchanged.
            If AdminRec.ProductStatus <> "" _
             AndAlso Not SystemData.UserSettings().isTelbeRel() Then
                ProductRec.Status = AdminRec.ProductStatus
                ' Each milestone date is written and its event raised only when that date is still
                ' empty, so an earlier recorded date is never overwritten. ProductStatusChange is
                ' raised after the Select for every non-empty status, including ones with no case
                ' here.
                Select Case AdminRec.ProductStatus
                    Case "Completed", "In force"
                        If ProductRec.IsEffective_DateNull Then
                            ProductRec.Effective_Date = completeDate
                            RaiseEvent ProductDateCompleted(productID, ProductDateCompletedType.Completed, completeDate)
                        End If
                    Case "Exchanged"
                        PolicyDetailsRec = DB.MortgageDetails.FindByClientRefID(m_ClientRef, productID)
                        If Not IsNothing(PolicyDetailsRec) Then
                            If PolicyDetailsRec.IsExchange_DateNull Then
                                PolicyDetailsRec.Exchange_Date = completeDate
                                RaiseEvent ProductDateCompleted(productID, ProductDateCompletedType.Exchanged, completeDate)
                            End If
                        End If
                    Case "Offered"
                        PolicyDetailsRec = DB.MortgageDetails.FindByClientRefID(m_ClientRef, productID)
                        If Not IsNothing(PolicyDetailsRec) Then
                            If PolicyDetailsRec.IsOffered_DateNull Then
                                PolicyDetailsRec.Offered_Date = completeDate
                                RaiseEvent ProductDateCompleted(productID, ProductDateCompletedType.Offered, completeDate)
                            End If
                        End If
                    Case "Submitted"
                        If ProductRec.IsApplication_DateNull Then
                            ProductRec.Application_Date = completeDate
                            RaiseEvent ProductDateCompleted(productID, ProductDateCompletedType.Application, completeDate)
                        End If
                End Select
                RaiseEvent ProductStatusChange(productID, AdminRec.ProductStatus)
            End If
        End If

        AdminRec = Nothing
        adminRecs = GetAdminByProduct(productID, False)

        ' Walks forward from the item just finished: each time the current item already has a
        ' status, adminRef moves to the next ID so the following pass matches it. E.g. A (just
        ' done), B ("n/a"), C (empty): index 0 moves to B, index 1 moves to C, index 2 exits with
        ' Loopindex 2.
        For Loopindex = 0 To adminRecs.Length - 1
            If adminRecs(Loopindex).ID = adminRef Then
                If dbnonull(adminRecs(Loopindex)("Status")) = "" Then
                    Exit For
                Else
                    If Loopindex < adminRecs.Length - 1 Then
                        adminRef = adminRecs(Loopindex + 1).ID
                    End If
                End If
            End If
        Next

        ' If no open item follows, the For loop ends with Loopindex equal to the array length, so
        ' this test fails and no task is created; an empty array fails it too.
        If Loopindex <= adminRecs.Length - 1 Then
            AdminRec = adminRecs(Loopindex)
            ' A non-empty TaskID means the item already has a task, which avoids creating a second
            ' one.
            If AdminRec.TaskID = "" Then
                CreateAdminTask(AdminRec, ProductRec)
            End If
        End If

        adminRecs = Nothing
    End Sub
    ''' <summary>
    ''' Defaults are Normal priority, a due date three days from now and an empty advisor ref; the
    ''' template item matched on the work list's template and the item's Description overrides them.
    ''' </summary>
    Private Sub CreateAdminTask(ByVal AdminRec As ClientDataSet.ClientAdminRow, ByVal m_ProductRec As ClientDataSet.ClientProductsRow)
        Dim tskpri As String = "Normal"
        Dim tskDate As Date = Now.AddDays(3)
        Dim description As String
        Dim TaskAdvisorRef As String = ""
        Dim AdminTemplate As UserData.AdminTemplateItemsRow
        Dim TemplateID As String

        TemplateID = GetTemplateID(AdminRec.GroupName, m_ProductRec)
        If TemplateID = "" Then Exit Sub

        AdminTemplate = SystemData.GetAdminTemplate(TemplateID, AdminRec.Description)
        If IsNothing(AdminTemplate) Then
            ' The template item is looked up by description, so renaming or removing it in the
            ' configuration lands here and the defaults are kept.
            MsgBox("The next work item is no longer in the work list configuration screen, the task will be allocated to the current user.", MsgBoxStyle.Information, "The Key")
        Else
            tskpri = AdminTemplate.Priority
            If Not AdminTemplate.IsFollow_Up_DaysNull Then
                tskDate = Now.AddDays(AdminTemplate.Follow_Up_Days)
            End If
            ' Only "Administrator" and "Advisor" choose an assignee; any other TaskFor value keeps
            ' the empty ref, which the messages describe as allocation to the current user. The
            ' administrator comes from the first Client row.
            Select Case AdminTemplate.TaskFor
                Case "Administrator"
                    TaskAdvisorRef = DB.Client(0).Admin1Ref
                    If DB.Client(0).Admin1Ref = "" Then
                        MsgBox("The next work item should be allocated to the administrator but one is not assigned to this client, the task will be allocated to the current user.", MsgBoxStyle.Information, "The Key")
                    End If
                Case "Advisor"
                    TaskAdvisorRef = m_ProductRec.Advisor
            End Select
        End If
        description = CreateTask(AdminRec.ProductID, AdminRec.DocRef, AdminRec.Description, AdminRec.ID, 0, _
                                                       tskDate, TaskAdvisorRef, "", tskpri, "Outstanding", Nothing, Nothing, Nothing, Nothing)
        ' The value returned by CreateTask is stored as the item's TaskID; CompleteAdmin relies on
        ' it to know the item is already tasked.
        AdminRec.TaskID = description
    End Sub
#Region "Notes"
    ''' <summary>
    ''' Filtering is subtractive: every note starts in the working table and each call with a False
    ''' flag removes the notes matching its criteria, while a True flag removes nothing.
    ''' </summary>
    Public Function GetNotes(ByVal ShowClientNotes As Boolean, ByVal ShowSaleNotes As Boolean, ByVal ShowProductNotes As Boolean, ByVal ShowTasksInNotes As Boolean, ByVal ShowSystemGeneratedNotes As Boolean, ByVal Branch As String) As String
        Dim FilteredNotes As DataTable


        FilteredNotes = CreateFilteredNotesDataTable()

        PopulateFilteredNotesDataTable("productid is null and salesinfouid is null", FilteredNotes, ShowClientNotes)
        PopulateFilteredNotesDataTable("salesinfouid is not null and productid is Null", FilteredNotes, ShowSaleNotes)
        PopulateFilteredNotesDataTable("productid is not null", FilteredNotes, ShowProductNotes)
        ' Notes marked for a branch are hidden unless they belong to the given branch; with "none"
        ' every branch-only note is hidden.
        If Branch.Equals("none") Then
            PopulateFilteredNotesDataTable("ShowBranchOnly <> " & dbS(String.Empty), FilteredNotes, False)
        Else
            PopulateFilteredNotesDataTable("ShowBranchOnly <> " & dbS(String.Empty) & " And ShowBranchOnly <> " & dbS(Branch), FilteredNotes, False)
        End If
        PopulateFilteredNotesDataTable("NoteText Like '%Case accessed by%'", FilteredNotes, ShowSystemGeneratedNotes)

        Return GetNotesFromFilteredTable(FilteredNotes, ShowTasksInNotes, String.Empty, String.Empty)

    End Function
    ''' <summary>
    ''' Adds sale and product scoping to the plain overload. Where SaleID is given, notes of other
    ''' sales are dropped and the product criteria are limited to that sale.
    ''' </summary>
    Public Function GetNotes(ByVal ShowClientNotes As Boolean, ByVal ShowSaleNotes As Boolean, ByVal ShowProductNotes As Boolean, ByVal ShowTasksInNotes As Boolean, ByVal ShowSystemGeneratedNotes As Boolean, ByVal Branch As String, ByVal ProductID As String, ByVal SaleID As String) As String
        Dim FilteredNotes As DataTable
        If ProductID Is Nothing Then
            ProductID = String.Empty
        End If
        Dim productSQL As String = String.Empty

        FilteredNotes = CreateFilteredNotesDataTable()
        PopulateFilteredNotesDataTable("productid is null and salesinfouid is null", FilteredNotes, ShowClientNotes)
        PopulateFilteredNotesDataTable("salesinfouid is not null and productid is Null", FilteredNotes, ShowSaleNotes)

        If SaleID.Length > 0 Then
            PopulateFilteredNotesDataTable("salesinfouid is not null and salesinfouid <> " & dbS(SaleID), FilteredNotes, False)
            productSQL = " And SalesInfoUID = " & dbS(SaleID)
        End If
        PopulateFilteredNotesDataTable("productid is not null" & productSQL, FilteredNotes, ShowProductNotes)

        ' With product notes shown and no single product chosen, notes of the sale's products
        ' listed in ffExistingProducts are added back when absent, with the same case-reference
        ' and user suffix CreateFilteredNotesDataTable appends.
        If ShowProductNotes And ProductID.Length = 0 Then
            Dim ffProductRec, NotesRec As DataRow
            Dim ProductNotes, CaseRef, NoteUser As String
            Dim ProductRec As ClientDataSet.ClientProductsRow

            Dim UserNotes() As DataRow
            For Each ffProductRec In DB.ffExistingProducts.Select("SaleID = " & dbS(SaleID))
                For Each NotesRec In DB.Notes.Select("ProductID = " & dbS(ffProductRec("ProductID").ToString))
                    ' Checking NotesUID first prevents a note that survived the earlier filters
                    ' from being listed twice.
                    If FilteredNotes.Select("NotesUID = " & dbS(NotesRec("UID").ToString)).Length = 0 Then
                        ProductNotes = String.Empty
                        CaseRef = String.Empty
                        NoteUser = String.Empty
                        Try
                            ProductRec = DB.ClientProducts.FindByClientRefID(m_ClientRef, NotesRec("ProductID").ToString)
                            If Not IsNothing(ProductRec) Then
                                If ProductRec.CaseReference <> "" Then
                                    CaseRef = ", " & ProductRec.CaseReference
                                End If
                            End If
                        Catch ex As Exception
                        End Try
                        If Not IsNothing(m_UserData) Then
                            Try
                                UserNotes = m_UserData.Users.Select("userref = " & dbS(NotesRec("Created_By")))
                                If UserNotes.Length > 0 Then
                                    NoteUser = ", " & dbnonull(UserNotes(0)("User_Name"))
                                End If
                            Catch ex As Exception
                            End Try
                        End If
                        FilteredNotes.Rows.Add(New Object() {NotesRec("UID"), NotesRec("Created_Date"), NotesRec("NoteText") & CaseRef & NoteUser})
                    End If
                Next
            Next
        End If

        ' When one product is chosen, notes of every other product in scope are removed.
        If ProductID.Length > 0 Then PopulateFilteredNotesDataTable("productid is not null and productid <> " & dbS(ProductID) & productSQL, FilteredNotes, False)

        ' The branch and system-note filters run after the re-add above, so re-added notes are
        ' filtered by them as well.
        If Branch.Equals("none") Then
            PopulateFilteredNotesDataTable("ShowBranchOnly <> " & dbS(String.Empty), FilteredNotes, False)
        Else
            PopulateFilteredNotesDataTable("ShowBranchOnly <> " & dbS(String.Empty) & " And ShowBranchOnly <> " & dbS(Branch), FilteredNotes, False)
        End If
        PopulateFilteredNotesDataTable("NoteText Like '%Case accessed by%'", FilteredNotes, ShowSystemGeneratedNotes)

        Return GetNotesFromFilteredTable(FilteredNotes, ShowTasksInNotes, SaleID, ProductID)

    End Function
    ''' <summary>
    ''' Returns a table of every note in DB.Notes with UID, created date and display text. The text
    ''' has ", case reference" and ", user name" appended when found, e.g. "Called" with case
    ''' reference C1 and user U1 becomes "Called, C1, U1". A failed lookup just leaves its suffix
    ''' empty.
    ''' </summary>
    Private Function CreateFilteredNotesDataTable() As DataTable
        Dim CaseRef, NoteUser As String
        Dim UserNotes() As DataRow
        Dim ProductRec As ClientDataSet.ClientProductsRow

        Dim FilteredNotes As New DataTable("FilteredNotesDataTable")
        CaseRef = String.Empty
        NoteUser = String.Empty
        FilteredNotes.Columns.Add("NotesUID", GetType(System.String))
        FilteredNotes.Columns.Add("Created_Date", GetType(System.DateTime))
        FilteredNotes.Columns.Add("NotesText", GetType(System.String))

        For Each Note As DataRow In DB.Notes.Select()
            CaseRef = String.Empty
            NoteUser = String.Empty
            If Not Note("ProductID") Is DBNull.Value Then
                Try
                    ProductRec = DB.ClientProducts.FindByClientRefID(m_ClientRef, Note("ProductID"))
                    If Not IsNothing(ProductRec) Then
                        If ProductRec.CaseReference <> "" Then
                            CaseRef = ", " & ProductRec.CaseReference
                        End If
                    End If
                Catch ex As Exception
                End Try
            End If
            If Not IsNothing(m_UserData) Then
                Try
                    UserNotes = m_UserData.Users.Select("userref = " & dbS(Note("Created_By")))
                    If UserNotes.Length > 0 Then
                        NoteUser = ", " & dbnonull(UserNotes(0)("User_Name"))
                    End If
                Catch ex As Exception
                End Try
            End If
            FilteredNotes.Rows.Add(New Object() {Note("UID"), Note("Created_Date"), Note("NoteText") & CaseRef & NoteUser})
        Next

        Return FilteredNotes
    End Function
    ''' <summary>
    ''' Include True leaves the table unchanged; False removes the working row whose NotesUID
    ''' matches each note selected. The criteria run against DB.Notes, so the "Case accessed by"
    ''' match sees the original text, not the suffixed text.
    ''' </summary>
    Private Sub PopulateFilteredNotesDataTable(ByVal FilterCriteria As String, ByRef FilteredNotesDataTable As DataTable, ByVal Include As Boolean)

        For Each NotesRec As DataRow In DB.Notes.Select(FilterCriteria)
            If Not Include AndAlso FilteredNotesDataTable.Select("NotesUID = " & dbS(NotesRec("UID"))).Length > 0 Then
                FilteredNotesDataTable.Rows.Remove(FilteredNotesDataTable.Select("NotesUID = " & dbS(NotesRec("UID")))(0))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Tasks are merged in only at this point, so the note filters never remove them. A non-deleted
    ''' task counts when no sale is given, when it has no product, or when its product belongs to
    ''' the sale through ClientProducts or ffExistingProducts.
    ''' </summary>
    Private Function GetNotesFromFilteredTable(ByRef FilteredNotesDataTable As DataTable, ByVal ShowTasksInNotes As Boolean, ByVal SaleID As String, ByVal ProductID As String) As String
        Dim AllNotesStr As New System.Text.StringBuilder
        If ShowTasksInNotes Then
            For Each taskrec As ClientDataSet.ClientTasksRow In DB.ClientTasks.Rows
                If taskrec.RowState <> DataRowState.Deleted AndAlso _
                   ((taskrec.ProductID.Length > 0 And _
                     DB.ClientProducts.Select("SalesInfoUID = " & dbS(SaleID) & " and  ID = " & dbS(taskrec.ProductID)).Length > 0 _
                     Or DB.ffExistingProducts.Select("SaleID = " & dbS(SaleID) & " And ProductID = " & dbS(taskrec.ProductID)).Length > 0) _
                   Or taskrec.ProductID.Length = 0 _
                   Or SaleID.Length = 0) Then
                    FilteredNotesDataTable.Rows.Add(New Object() {taskrec.UID, taskrec.Created_Date, "TASK : " & taskrec.Description & "," & taskrec.Status & vbCrLf & taskrec.Notes})
                End If
            Next
        End If
        ' Each entry is rendered as its date line, its text and a blank line, sorted newest first
        ' across notes and tasks together.
        For Each notesRec As DataRow In FilteredNotesDataTable.Select(String.Empty, "Created_Date DESC")
            AllNotesStr.Append(notesRec("Created_Date").ToString)
            AllNotesStr.AppendLine()
            AllNotesStr.Append(notesRec("NotesText"))
            AllNotesStr.AppendLine()
            AllNotesStr.AppendLine()
        Next
        Return AllNotesStr.ToString
    End Function

    ''' <summary>
    ''' Empty optional values leave ProductID, NotesRef and SalesInfoUID unset rather than empty.
    ''' GetNotes classifies notes with "is null" tests, so an empty string would move a client note
    ''' into the product or sale groups.
    ''' </summary>
    Public Function AddNote(ByVal Text As String, Optional ByVal ProductID As String = "", Optional ByVal BranchOnly As String = "", Optional ByVal NotesRef As String = "", Optional ByVal SalesInfoUID As String = "") As ClientDataSet.NotesRow
        Dim NotesRec As ClientDataSet.NotesRow


        NotesRec = DB.Notes.NewNotesRow
        With NotesRec
            .ClientRef = m_ClientRef
            .UID = uniqueKey()
            .NoteText = Text
            .ShowBranchOnly = BranchOnly
            .Created_Date = Now
            If ProductID <> "" Then .ProductID = ProductID
            If NotesRef <> "" Then .NotesRef = NotesRef
            If SalesInfoUID <> "" Then .SalesInfoUID = SalesInfoUID
        End With

        DB.Notes.AddNotesRow(NotesRec)
        Return NotesRec
    End Function
    ''' <summary>
    ''' Returns the stored text as it is, including the description line SetFactFindNote puts in
    ''' front, or "" when there is no note for this ref and sale.
    ''' </summary>
    Public Function GetFactFindNote(ByVal NotesRef As String, ByVal SalesInfoUID As String) As String
        Dim FactFindNote As ClientDataSet.NotesRow = DB.Notes.FindByClientRefNotesRefSalesInfoUIDProductID(m_ClientRef, NotesRef, SalesInfoUID, String.Empty)
        If FactFindNote Is Nothing Then
            Return ""
        Else
            Return FactFindNote.NoteText
        End If
    End Function
    Public Sub SetFactFindNote(ByVal NoteText As String, ByVal NotesRef As String, ByVal SalesInfoUID As String, ByVal Description As String)
        Dim FactFindNote As ClientDataSet.NotesRow = DB.Notes.FindByClientRefNotesRefSalesInfoUIDProductID(m_ClientRef, NotesRef, SalesInfoUID, String.Empty)
        ' A new fact-find note is created only for non-blank text, so clearing an absent note adds
        ' no row; an existing note is still updated even with blank text.
        If FactFindNote Is Nothing AndAlso NoteText.Trim <> String.Empty Then
            FactFindNote = AddNote(NoteText, , , NotesRef, SalesInfoUID)
        End If
        If Not FactFindNote Is Nothing Then
            ' The stored text is always Description, a line break, then the text. Assigning only
            ' on change avoids modifying a row whose text is already the same.
            If FactFindNote.NoteText <> Description & vbCrLf & NoteText Then
                FactFindNote.NoteText = Description & vbCrLf & NoteText
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Adds an Open complaint, not referred, with both dates set to now, and returns its UID for
    ''' the caller to find the row.
    ''' </summary>
    Public Function CreateComplaint() As String
        Dim NewComplaintRec As ClientDataSet.ComplaintRow


        NewComplaintRec = DB.Complaint.NewComplaintRow
        NewComplaintRec.UID = uniqueKey()
        NewComplaintRec.ClientRef = m_ClientRef
        NewComplaintRec.Status = "Open"
        NewComplaintRec.RefferedToFOS = False
        NewComplaintRec.Created_Date = Now
        NewComplaintRec.Last_Modified_Date = Now

        DB.Complaint.AddComplaintRow(NewComplaintRec)
        Return NewComplaintRec.UID
    End Function

#Region " Client Document Methods "

    ''' <summary>
    ''' Rows of type 100 or more count as viewable, and results are copied into a new dataset,
    ''' newest first. E.g. viewable, current sale and product P1 build "SalesInfoUID=&lt;sale&gt;
    ''' and [type] &gt;= 100 and [productid] = &lt;P1&gt;". A TaskID takes the place of the product
    ''' clause. An empty productID returns client-level results filtered only by the first two
    ''' conditions.
    ''' </summary>
    Public Function GetDocsByProduct(ByVal productID As String, Optional ByVal TaskID As String = "", Optional ByVal ViewableOnly As Boolean = True, Optional ByVal ForCurrentSaleOnly As Boolean = True) As DataSet
        Dim SearchString As String = "[type] >= 100 "
        If ViewableOnly = False Then
            SearchString = ""
        End If
        If ForCurrentSaleOnly Then
            If SearchString <> String.Empty Then SearchString = " and " & SearchString
            SearchString = String.Format("SalesInfoUID={0}", dbS(CurrentSalesInfoUID)) & SearchString
        End If

        If productID = "" Then
            ''If getting client documents then productID will be empty.
            GetDocsByProduct = ConvertToDataset(DB.Documents.Select(SearchString, "Created_Date DESC"), DB.Documents.Clone)
        Else

            ' The " and " joiner is added only when earlier conditions exist, so with both flags
            ' False the filter is the product or task clause alone.
            If SearchString <> "" Then SearchString = SearchString & "and "

            If TaskID = "" Then
                GetDocsByProduct = ConvertToDataset(DB.Documents.Select(SearchString & "[productid] = " & dbS(productID), "Created_Date DESC"), DB.Documents.Clone)
            Else
                GetDocsByProduct = ConvertToDataset(DB.Documents.Select(SearchString & "[taskid] = " & dbS(TaskID), "Created_Date DESC"), DB.Documents.Clone)
            End If

        End If
    End Function
    ''' <summary>
    ''' Searches every document of the product, whatever its type or sale, and returns the first
    ''' with an exactly equal description; the newest-first order means the newest such document
    ''' wins.
    ''' </summary>
    Public Function GetDocRec(ByVal productID As String, ByVal description As String) As ClientDataSet.DocumentsRow
        Dim docsDS As DataSet
        Dim docUID As ClientDataSet.DocumentsRow

        docsDS = GetDocsByProduct(productID, , False, False)
        docUID = Nothing
        For Each docUID In docsDS.Tables(0).Rows
            If docUID.Description = description Then Return docUID
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The type is the uppercased text after the last dot, e.g. "letter.pdf" gives "PDF". The file
    ''' is copied to the temp path as DocRef plus type, and the row is added only after the copy
    ''' (and any requested delete of the original) succeeds, so a failure leaves no row.
    ''' </summary>
    Public Function ImportDoc(ByVal filename As String, ByVal description As String, Optional ByVal productID As String = "", Optional ByVal TaskID As String = "", Optional ByVal DeleteOriginal As Boolean = False, Optional ByVal CreatedDate As Date = #12:00:00 AM#) As Boolean
        Dim docType As String
        Dim docUID As ClientDataSet.DocumentsRow


        docUID = DB.Documents.NewDocumentsRow
        docType = filename.Substring(filename.LastIndexOf(".") + 1).ToUpper
        With docUID
            SetDocumentFields(docUID, docType, description, productID, TaskID)
            ' The midnight default means "not supplied", so Created_Date keeps the value
            ' SetDocumentFields gave it.
            If CreatedDate > #12:00:00 AM# Then .Created_Date = CreatedDate
            Try
                FileCopy(filename, GetTempPath() & .DocRef & "." & docType)
                If DeleteOriginal Then Kill(filename)
            Catch ex As Exception
                ShowError(ex, "Error in ImportDoc FileCopy, " & filename)
                Return False
            End Try
        End With

        DB.Documents.AddDocumentsRow(docUID)
        Return True
    End Function
    ''' <summary>
    ''' Same as the file overload, but the bytes are written straight to the temp file; the row is
    ''' added only when the write succeeds.
    ''' </summary>
    Public Function ImportDoc(ByVal Doc As Byte(), ByVal DocType As String, ByVal description As String, Optional ByVal productID As String = "", Optional ByVal taskID As String = "") As Boolean
        Dim docUID As ClientDataSet.DocumentsRow
        Dim fileName As String


        docUID = DB.Documents.NewDocumentsRow
        DocType = DocType.ToUpper
        With docUID
            SetDocumentFields(docUID, DocType, description, productID, taskID)
            fileName = GetTempPath() & .DocRef & "." & DocType
        End With
        Try
            File.WriteAllBytes(fileName, Doc)
        Catch ex As Exception
            ShowError(ex, "Error in ImportDoc WriteAllBytes, " & fileName)
            Return False
        End Try

        DB.Documents.AddDocumentsRow(docUID)
        Return True
    End Function
#End Region

End Class
