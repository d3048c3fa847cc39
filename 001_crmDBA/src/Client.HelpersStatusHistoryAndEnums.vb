Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Text
Imports GalnoRix.Intergration
Imports System.IO
Imports System.Windows.Forms
Imports System.Threading
Imports ICSharpCode.SharpZipLib.Zip
Imports mblZipX
Imports System.Drawing
Imports crmResources
Imports System.Text.RegularExpressions

Partial Public Class Client
    Public Enum LockedState As Byte

        UnLocked
        Locked
        OldLock

    End Enum


    ''' <summary>
    ''' Finds the first token of the form &lt;&lt;Table.Field&gt;&gt; (letters, digits or
    ''' underscores on each side of the dot), replaces every copy of it in the text, and repeats
    ''' until no token is left. The first row of the named table supplies the value. For example,
    ''' "Dear &lt;&lt;Client.Surname_1&gt;&gt;" becomes "Dear " followed by row 0's Surname_1 value.
    ''' </summary>
    Public Shared Function MergeText(ByVal text As String, ByVal mailMergeDataset As DataSet) As String
        Dim result As String = text
        Dim namePattern As String = "\<\<\w+\.\w+\>\>"
        Dim reg As New System.Text.RegularExpressions.Regex(namePattern, System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Compiled)
        While reg.IsMatch(result)
            Dim namePart As String = reg.Match(result).Value
            ' The table name runs from just after "<<" to the first dot. For
            ' "<<Client.Surname_1>>" the dot is at index 8, so Substring(2, 6) gives "Client".
            Dim tableName As String = namePart.Substring(2, namePart.IndexOf(".", 2) - 2)
            If mailMergeDataset.Tables.Contains(tableName) Then
                ' The field name is everything after the first dot with ">>" removed, so
                ' "<<Client.Surname_1>>" gives "Surname_1".
                Dim fieldname As String = namePart.Substring(namePart.IndexOf(".") + 1).Replace(">>", "")
                ' This placeholder stays in the text when the table has no rows, or when the
                ' column is missing and the lookup below throws ArgumentException.
                Dim value As String = "[Insert Value " & fieldname & "]"
                If mailMergeDataset.Tables(tableName).Rows.Count > 0 Then

                    Try
                        value = dbnonull(mailMergeDataset.Tables(tableName).Rows(0).Item(fieldname))
                        ' Only values that contain "/" and parse as a date under the current
                        ' culture are rewritten. The result is the day number, the suffix from
                        ' DataAccess.GetDaySuffix, the full month name ("MMMMM" gives the full
                        ' name) and the year.
                        If value.IndexOf("/") <> -1 AndAlso IsDate(value) Then
                            Dim dtvalue As DateTime = CDate(value)
                            value = dtvalue.Day.ToString & DataAccess.GetDaySuffix(dtvalue.Day) & " " & dtvalue.ToString("MMMMM") & " " & dtvalue.Year.ToString
                        End If
                    Catch ex As System.ArgumentException
                        'do null
                    End Try


                End If
                ' String.Replace swaps every occurrence of this token at once, so repeated tokens
                ' cost one loop pass and the While condition can become false.
                result = result.Replace(namePart, value)
            Else
                ' For an unknown table, "<<Lender.Name>>" becomes "[Insert Lender.Name]", which
                ' removes the token so the loop can move on.
                result = result.Replace(namePart, namePart.Replace("<<", "[Insert ").Replace(">>", "]"))
            End If

        End While
        Return result
    End Function


    ''' <summary>
    ''' Adds an empty copy of the Contacts schema under TableName, then imports the contact's row if
    ''' a reference is given. For an empty contactRef the table is still added with no rows and the
    ''' function returns False; MergeText then fills its tokens with "[Insert Value ...]". Adding a
    ''' second table with the same name to the same set throws from Tables.Add.
    ''' </summary>
    Private Function AddContactToPrint(ByVal contactRef As String, _
                                        ByRef ds As DataSet, _
                                        ByVal TableName As String) As Boolean

        'Create the address table
        Dim dt As DataTable = DB.Contacts.Clone
        dt.TableName = TableName
        ds.Tables.Add(dt)

        'if the application has an address added 
        If contactRef = "" Then Exit Function
        ds.Tables(TableName).ImportRow(DB.Contacts.FindByContactRef(contactRef))
        Return True

    End Function
    ''' <summary>
    ''' Clone copies only the schema, so each of the two new tables holds just the one imported row.
    ''' With index 0 the names are "CurrentMortgage" and "CurrentMortgageDetails"; with index 2 they
    ''' become "CurrentMortgage2" and "CurrentMortgageDetails2". This keeps several mortgages apart
    ''' in one merge set.
    ''' </summary>
    Private Sub AddCurrentMortgage(ByVal tempDS As ClientDataSet, _
                                    ByVal index As Integer, _
                                    ByVal CurrentMortgageProduct As ClientDataSet.ClientProductsRow, _
                                    ByVal cMortgageRec As ClientDataSet.MortgageDetailsRow)

        Dim cMortgageTable As DataTable = DB.ClientProducts.Clone()
        cMortgageTable.TableName = "CurrentMortgage"
        If index > 0 Then cMortgageTable.TableName &= index.ToString

        Dim cMortgageDetailsTable As DataTable = DB.MortgageDetails.Clone()
        cMortgageDetailsTable.TableName = "CurrentMortgageDetails"
        If index > 0 Then cMortgageDetailsTable.TableName &= index.ToString

        cMortgageTable.ImportRow(CurrentMortgageProduct)
        cMortgageDetailsTable.ImportRow(cMortgageRec)

        'Apply Transfers
        cMortgageDetailsTable.Columns.Add("TransferPenalties", GetType(String))
        ' TransferPenalties is added after the import, so it starts null. Checks run in order:
        ' ERP_Details of "None" gives "No"; any other non-empty ERP_Details gives "Yes"; otherwise
        ' a non-empty ERP_Prepared_To_Pay gives "Yes". When none apply the column stays null.
        With cMortgageDetailsTable.Rows(0)
            If Not cMortgageRec.IsERP_DetailsNull AndAlso cMortgageRec.ERP_Details = "None" Then
                .Item("TransferPenalties") = "No"
            ElseIf Not cMortgageRec.IsERP_DetailsNull AndAlso cMortgageRec.ERP_Details <> String.Empty Then
                .Item("TransferPenalties") = "Yes"
            ElseIf Not cMortgageRec.IsERP_Prepared_To_PayNull AndAlso cMortgageRec.ERP_Prepared_To_Pay <> String.Empty Then
                .Item("TransferPenalties") = "Yes"
            End If
        End With

        ' The tables now belong to tempDS. Clearing the local variables below does not remove them
        ' from the set.
        tempDS.Tables.Add(cMortgageTable)
        tempDS.Tables.Add(cMortgageDetailsTable)

        cMortgageTable = Nothing
        cMortgageTable = Nothing
        cMortgageDetailsTable = Nothing

    End Sub

    ''' <summary>
    ''' Returns the client's rows from HistoryView with the first table renamed "History". If
    ''' GetSQLData gives Nothing, Nothing is returned and no rename is tried.
    ''' </summary>
    Public Function GetHistory() As DataSet
        Dim result As New DataSet
        result = GetSQLData("Select * from [HistoryView] where [ClientRef] = " & dbS(m_ClientRef), "")
        If Not result Is Nothing Then result.Tables(0).TableName = "History"
        Return result
    End Function

    ''' <summary>
    ''' Creates the configured temp folder when it is missing. A creation failure is only shown to
    ''' the user, and the same path is still returned, so callers may get a folder that does not
    ''' exist.
    ''' </summary>
    Private Function GetTempPath() As String
        'if the temp directory does not exist then create it
        If Not Directory.Exists(m_DBsetting.TempFilePath) Then
            Try
                System.IO.Directory.CreateDirectory(m_DBsetting.TempFilePath)
            Catch ex As Exception
                DataAccess.ShowError(ex, "Error in creating TempPath " & m_DBsetting.TempFilePath)
            End Try
        End If

        Return m_DBsetting.TempFilePath
    End Function

    ''' <summary>
    ''' The function's own name holds the result, so the set from DataAccess.GetDataSet goes through
    ''' TrimDB before it is returned. Any error text comes back through errMessage.
    ''' </summary>
    Public Function GetSQLData(ByVal sql As String, Optional ByRef errMessage As String = "") As DataSet
        GetSQLData = DataAccess.GetDataSet(sql, m_DBsetting, errMessage)
        TrimDB(GetSQLData)
    End Function

    Public Function ExecSQL(ByVal sql As String) As Boolean
        Return RunSQL(sql, m_DBsetting)
    End Function
    ''' <summary>
    ''' There is no As clause, so this returns Object: whatever RunSQLScalar produces for the
    ''' client's connection settings.
    ''' </summary>
    Public Function ExecSQLScalar(ByVal sql As String)
        Return RunSQLScalar(sql, m_DBsetting)
    End Function


    ''' <summary>
    ''' Maps a holder name string to an Applicant by its position in GetHolders(): index 0 is App1,
    ''' 1 is App2 and 2 is Joint. The text must match exactly the full-name form GetHolders builds.
    ''' With no match the loop ends and the default value of Applicant is returned.
    ''' </summary>
    Public Overloads Function GetHolderFromProduct(ByVal productholder As String) As Applicant

        Dim holders() As String = GetHolders()
        For t As Integer = 0 To holders.Length - 1
            If holders(t) = productholder Then
                Select Case t
                    Case 0
                        Return Applicant.App1
                    Case 1
                        Return Applicant.App2
                    Case 2
                        Return Applicant.Joint
                End Select

            End If
        Next

    End Function


    ''' <summary>
    ''' Builds "Surname, FirstName" labels from client row 0. The array has one element for a single
    ''' client and three for a joint one: applicant 1, applicant 2, and both joined with " &amp; ".
    ''' Element 0 stays "(no names entered)" when FirstName_1 is empty, and that text then also
    ''' appears in the joint label.
    ''' </summary>
    Public Overloads Function GetHolders(Optional ByVal UseInitial As Boolean = False) As String()

        Dim holders(0) As String
        holders(0) = "(no names entered)"
        If DB.Client.Rows.Count > 0 Then

            If DB.Client(0).FirstName_1 <> "" Then
                ' IIf evaluates both branches, so Substring(0, 1) always runs. It is only reached
                ' after FirstName_1 has been checked as non-empty.
                holders(0) = DB.Client(0).Surname_1.Trim & ", " & IIf(UseInitial, DB.Client(0).FirstName_1.Substring(0, 1), DB.Client(0).FirstName_1)

            End If
            If isJoint() Then
                ReDim Preserve holders(2)

                ' Left tolerates an empty FirstName_2 where Substring(0, 1) would throw.
                holders(1) = DB.Client(0).Surname_2.Trim & ", " & IIf(UseInitial, Microsoft.VisualBasic.Left(DB.Client(0).FirstName_2, 1), DB.Client(0).FirstName_2)
                holders(2) = holders(0) & " & " & holders(1)
                ' The joint label is cut to 50 characters. Commitment rows compared against it
                ' must hold the same cut text.
                If holders(2).Length > 50 Then holders(2) = holders(2).Substring(0, 50)

            End If
        End If
        Return holders
    End Function
    ''' <summary>
    ''' Looks up the client by Online_username and checks only the first row returned. The stored
    ''' password is trimmed and compared with the given password. ClientDataRow is set only on
    ''' success; a missing user or a null password returns False and leaves it untouched.
    ''' </summary>
    Public Function ValidateLogon(ByVal username As String, ByVal password As String, ByRef ClientDataRow As System.Data.DataRow) As Boolean
        Dim dbdata As DataSet
        Dim sSQL As String

        sSQL = "select * from [client] where [Online_username]=" & dbS(username)
        dbdata = GetDataSet(sSQL, m_DBsetting)
        If dbdata.Tables(0).Rows.Count = 0 Then Return False
        If dbdata.Tables(0).Rows(0).Item("Online_password") Is System.DBNull.Value Then Return False

        If CType(dbdata.Tables(0).Rows(0).Item("Online_password"), String).Trim = password Then

            ClientDataRow = dbdata.Tables(0).Rows(0)

            Return True
        End If

        Return False
    End Function


    ''' <summary>
    ''' Sums Payment over undeleted commitments with this Description. Rows are skipped when flagged
    ''' to be repaid with the mortgage or before completion; a null flag counts as not flagged, and
    ''' null payments are ignored.
    ''' </summary>
    Public Function GetCommits(ByVal Desc As String) As Long
        Dim Row As ClientDataSet.ffCommitmentsRow
        Dim total As Long
        For Each Row In DB.ffCommitments.Select("Description = " & dbS(Desc))
            If Row.RowState <> DataRowState.Deleted Then
                Dim toBeRepaidWithMortgage As Boolean = False
                Dim toBeRepaidBeforeCompletion As Boolean = False
                If Not Row.IsToBeRepaidWithMortgageNull AndAlso Row.ToBeRepaidWithMortgage Then
                    toBeRepaidWithMortgage = True
                End If
                If Not Row.IsToBeRepaidBeforeCompletionNull AndAlso Row.ToBeRepaidBeforeCompletion Then
                    toBeRepaidBeforeCompletion = True
                End If
                If Not Row.IsPaymentNull AndAlso toBeRepaidWithMortgage = False AndAlso toBeRepaidBeforeCompletion = False Then
                    total += Row.Payment
                End If
            End If
        Next


        Return total
    End Function

    ''' <summary>
    ''' Totals monthly commitments for one applicant, excluding rows to be repaid with the mortgage
    ''' or before completion. Joint-holder rows are halved and counted whenever the client is joint,
    ''' whatever the applicant number. Example: applicant 1 owes 100 alone and 300 jointly, giving
    ''' 100 + 150 = 250. The Double total becomes a Long on return, so a halfway value such as 37.5
    ''' rounds to the even 38.
    ''' </summary>
    Public Function CalcCommits(ByVal applicant As Integer) As Long
        Dim row As ClientDataSet.ffCommitmentsRow
        Dim total As Double
        For Each row In DB.ffCommitments.Rows

            If row.RowState <> DataRowState.Deleted Then
                Dim toBeRepaidWithMortgage As Boolean = False
                Dim toBeRepaidBeforeCompletion As Boolean = False
                If Not row.IsToBeRepaidBeforeCompletionNull AndAlso row.ToBeRepaidBeforeCompletion Then
                    toBeRepaidBeforeCompletion = True
                End If
                If Not row.IsToBeRepaidWithMortgageNull AndAlso row.ToBeRepaidWithMortgage Then
                    toBeRepaidWithMortgage = True
                End If
                If (Not row.IsPaymentNull) AndAlso toBeRepaidBeforeCompletion = False AndAlso toBeRepaidWithMortgage = False Then
                    Dim commitpayment As Double = row.Payment


                    If GetHolders().Length = 3 Then
                        If row.Client = GetHolders()(2) Then
                            total = total + (commitpayment / 2)
                        End If
                    End If

                    ' Applicant 2's own rows count only for a joint client, because GetHolders has
                    ' no element 1 otherwise.
                    If isJoint And applicant = 2 Then
                        If row.Client = GetHolders()(1) Then
                            total = total + commitpayment
                        End If

                    End If
                    ' Row.Client must equal the full-name label from GetHolders() exactly, not the
                    ' initial form.
                    If applicant = 1 And row.Client = GetHolders()(0) Then
                        total = total + commitpayment
                    End If
                End If

            End If
        Next


        Return total

    End Function

    Public Property ClientReadOnly() As Boolean
        Get
            Return m_ClientReadOnly
        End Get
        Set(ByVal value As Boolean)
            m_ClientReadOnly = value

        End Set
    End Property

    ''' <summary>
    ''' True unless client row 0's LockedBy matches the current user reference, compared
    ''' case-insensitively. It needs at least one Client row to be loaded.
    ''' </summary>
    Public ReadOnly Property ClientLocked() As Boolean

        Get
            'the lock should have been given to a client to lock to the current user
            'please see ClientMonitor
            'only applied to existing clients - new clients do not go through this function
            Return Not (String.Compare(DB.Client(0).LockedBy, m_UserRef, True) = 0)

        End Get

    End Property

    ''' <summary>
    ''' Returns the first row that DataTable.Select yields for this product and status, or Nothing
    ''' when there is none.
    ''' </summary>
    Public Function FindProductStatusHistory(ByVal productId As String, ByVal status As String) As ClientDataSet.ProductStatusHistoryRow
        Dim rows() As ClientDataSet.ProductStatusHistoryRow = DB.ProductStatusHistory.Select("ProductID = " & dbS(productId) & " AND Status = " & dbS(status))
        If rows.Length > 0 Then
            Return rows(0)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Creates and adds a status-change row. The TaskID is taken from the caller if given.
    ''' Otherwise it comes from the product's outstanding "Appointment Feedback" task, or failing
    ''' that the most recently created task with that description. With no task at all it is left
    ''' unset. Advisor and admin names are looked up as user names.
    ''' </summary>
    Public Function CreateProductStatusHistory(ByVal productId As String, _
            ByVal newStatus As String, _
            Optional ByVal FeedbackTaskID As String = "") As ClientDataSet.ProductStatusHistoryRow
        Dim newRow As ClientDataSet.ProductStatusHistoryRow = DB.ProductStatusHistory.NewProductStatusHistoryRow()
        newRow.UID = uniqueKey()
        newRow.ClientRef = Me.ClientRef
        If FeedbackTaskID.Length > 0 Then
            newRow.TaskID = FeedbackTaskID
        Else
            ' Find this product's feedback task ID
            Dim tasks() As ClientDataSet.ClientTasksRow = DB.ClientTasks.Select("ProductId = " & dbS(productId) & " AND Description = 'Appointment Feedback' AND Status = 'Outstanding'")
            If tasks.Length > 0 Then
                newRow.TaskID = tasks(0).TaskID
            Else
                tasks = DB.ClientTasks.Select("ProductId = " & dbS(productId) & " AND Description = 'Appointment Feedback'", "Created_Date DESC")
                If tasks.Length > 0 Then
                    newRow.TaskID = tasks(0).TaskID
                End If
            End If
        End If
        Dim products() As ClientDataSet.ClientProductsRow = DB.ClientProducts.Select("ID = " & dbS(productId))
        ' An unknown product ID returns Nothing. The new row was never added to the table, so
        ' nothing changes.
        If products.Length = 0 Then
            Return Nothing
        End If
        newRow.ProductId = productId
        newRow.Status = newStatus
        newRow.StatusDateChanged = DateTime.Now
        Dim user As UserData.UsersRow = Me.SystemData.GetUser(products(0).Advisor)
        If user IsNot Nothing Then
            newRow.Advisor = user.User_Name
        End If
        With DB.Client(0)
            user = Me.SystemData.GetUser(.Admin1Ref)
            If user IsNot Nothing Then
                newRow.Admin1 = user.User_Name
            End If
            user = Me.SystemData.GetUser(.Admin2Ref)
            If user IsNot Nothing Then
                newRow.Admin2 = user.User_Name
            End If
        End With
        DB.ProductStatusHistory.AddProductStatusHistoryRow(newRow)
        Return newRow
    End Function

    ''' <summary>
    ''' Records one fact-find answer change. Both values are cut to their first 250 characters, so a
    ''' 300-character answer keeps characters 0 to 249.
    ''' </summary>
    Public Function CreateFactFindChangeHistory(ByVal salesUID As String, _
                                                ByVal area As String, _
                                                ByVal question As String, _
                                        ByVal previousValue As String, _
                                        ByVal newValue As String, _
                                        ByVal applicant As String) As ClientDataSet.FactFindChangeHistoryRow

        Dim newRow As ClientDataSet.FactFindChangeHistoryRow = DB.FactFindChangeHistory.NewFactFindChangeHistoryRow()
        If previousValue.Length > 250 Then
            previousValue = previousValue.Substring(0, 250)
        End If
        If newValue.Length > 250 Then
            newValue = newValue.Substring(0, 250)
        End If

        newRow.UID = uniqueKey()
        newRow.ClientRef = Me.ClientRef
        newRow.SalesUID = salesUID
        newRow.Area = area
        newRow.Question = question
        newRow.PreviousValue = previousValue
        newRow.NewValue = newValue
        newRow.Applicant = applicant
        newRow.Created_Date = Now()
        DB.FactFindChangeHistory.AddFactFindChangeHistoryRow(newRow)
        Return newRow

    End Function


    ''' <summary>
    ''' Runs the configured status actions when a product's status differs from its original
    ''' version, compared case-insensitively. Email actions send a notification and Task actions
    ''' create a task due DueDays from now. Other action types are ignored.
    ''' </summary>
    Public Sub ApplyProductStatusChangedStatusActions(ByVal productId As String)
        Dim Product As ClientDataSet.ClientProductsRow = GetProductByProductId(productId)
        Dim oldStatus As String = Nothing
        ' A row that was added and never accepted has no Original version, so reading it throws.
        ' The Catch lets the actions run for such products. A missing product also lands here and
        ' then leaves at the Nothing check.
        Try
            oldStatus = CType(Product.Item(DB.ClientProducts.StatusColumn.ColumnName, DataRowVersion.Original), String)

            If String.Compare(Product.Status, oldStatus, True) = 0 Then
                Exit Sub
            End If

        Catch ex As Exception
            'sometimes we get array out of bounds when running in some users db.
            'This must be caused by a structural change of code not updating the structure.

        End Try
        If Product Is Nothing Then Exit Sub

        Dim statusActions() As UserData.StatusActionsRow = Me.SystemData.GetStatusActionsForProductStatusChanged(Product.Type, Product.Status)

        Dim mi As New sollaVik.MI
        Proxy.SetWebService(mi)

        Dim sMIrtn As String = Nothing

        For Each statusAction As UserData.StatusActionsRow In statusActions
            ' ActionType is matched against the literals as stored, while ActionFor is lower-cased
            ' first, so its case does not matter.
            Select Case statusAction.ActionType

                Case "Email"
                    Dim emailTo As String = Nothing
                    Select Case statusAction.ActionFor.ToLower
                        Case "client"
                            emailTo = DB.Client(0).Email_1
                        Case "custom email address"
                            emailTo = statusAction.EmailAddress
                        Case Else
                            Dim user As UserData.UsersRow = Nothing
                            Select Case statusAction.ActionFor.ToLower
                                Case "advisor"
                                    user = Me.SystemData.GetUser(Product.Advisor)
                                Case "admin"
                                    user = Me.SystemData.GetUser(DB.Client(0).Admin1Ref)
                                Case "secondary admin"
                                    user = Me.SystemData.GetUser(DB.Client(0).Admin2Ref)

                            End Select
                            If user IsNot Nothing Then
                                emailTo = user.Email
                            End If

                    End Select

                    ' A missing or empty address skips the email silently. Any failure, including
                    ' a current user with no record, is logged, and the loop carries on with the
                    ' next action.
                    If emailTo IsNot Nothing AndAlso emailTo.Length > 0 Then
                        Try
                            sMIrtn = mi.SendEmail2("SERVICE_KEY", emailTo, statusAction.Description, statusAction.EmailText, Me.SystemData.GetUser(m_UserRef).Email)
                            ' Any reply other than "Success" counts as a failure, but is only
                            ' logged.
                            If sMIrtn <> "Success" Then
                                DataAccess.LogError("Error sending notification to " & emailTo & ", " & sMIrtn)
                            End If
                        Catch ex As Exception
                            DataAccess.LogError("Error sending notification to " & emailTo & vbCrLf & ex.Message)
                        End Try
                    End If
                Case "Task"
                    Dim AssignTo As String = Nothing
                    Select Case statusAction.ActionFor.ToLower
                        Case "advisor"
                            AssignTo = Product.Advisor
                        Case "admin"
                            AssignTo = DB.Client(0).Admin1Ref
                        Case "secondary admin"
                            AssignTo = DB.Client(0).Admin2Ref
                    End Select
                    ' Only advisor, admin and secondary admin resolve to an assignee. "client" or
                    ' a custom address on a Task action lands in the Else branch and is logged.
                    If AssignTo IsNot Nothing AndAlso AssignTo.Length > 0 Then
                        CreateTask(Product.ID, "", statusAction.Description, _
                                   "", 0, Date.Now.AddDays(statusAction.DueDays).ToString(), AssignTo, _
                                    "", "Normal", "Outstanding", Nothing, Nothing, _
                                    Nothing, Nothing)
                    Else
                        DataAccess.LogError("Error creating status action task no " & statusAction.ActionFor & " assigned")
                    End If
            End Select

        Next

    End Sub

    ''' <summary>
    ''' Builds insert SQL for the product from the client data, user data and the negotiator's
    ''' contact row, then runs it on the client's connection. A failed run is logged and returns
    ''' False.
    ''' </summary>
    Public Function SubmitTelbeRelIllustrationData(ByVal productId As String) As Boolean
        Dim mSQLMaker As New TelbeRel.SubmissionSQLMaker(Me.DB, Me.ClientRef, Me.UserDataDS, productId, GetContactRow(DB.Client(0).Negotiator))
        If Not Me.ExecSQL(mSQLMaker.GetInsertSQL) Then
            DataAccess.LogError("TelbeRel Illustration data not sent please check server errors.")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Archives applicant 1's current present address as a ClientAddress row, with its move-in date
    ''' when known, and links it as a Previous_Address for App1. Only then does it overwrite the
    ''' present address, since the copy must read the old values first. For a joint client the same
    ''' is done for applicant 2, who gets the same new address.
    ''' </summary>
    Public Sub UpdatePresentAddress(ByVal line1 As String, ByVal line2 As String, ByVal line3 As String, ByVal line4 As String, ByVal postcode As String)
        Dim address As ClientDataSet.ClientAddressRow = DB.ClientAddress.NewClientAddressRow()
        address.Street = DB.Client(0).PresentAddress_Line1_1
        address.District = DB.Client(0).PresentAddress_Line2_1
        address.Town = DB.Client(0).PresentAddress_Line3_1
        address.County = DB.Client(0).PresentAddress_Line4_1
        address.Postcode = DB.Client(0).PresentAddress_PostCode_1
        If Not DB.Client2(0).IsPresentAddress_DateMoved_1Null Then
            address.DateMovedIn = DB.Client2(0).PresentAddress_DateMoved_1
        End If
        address.UID = uniqueKey()
        address.ClientRef = ClientRef
        DB.ClientAddress.AddClientAddressRow(address)
        Dim mLinkRec As ClientDataSet.ClientAddressesRow = DB.ClientAddresses.NewClientAddressesRow()
        mLinkRec.ClientAddressUID = address.UID
        mLinkRec.Client = Applicant.App1
        mLinkRec.Address_Type = AddressTypes.Previous_Address.ToString
        mLinkRec.UID = uniqueKey()
        mLinkRec.ClientRef = ClientRef
        DB.ClientAddresses.AddClientAddressesRow(mLinkRec)

        DB.Client(0).PresentAddress_Line1_1 = line1
        DB.Client(0).PresentAddress_Line2_1 = line2
        DB.Client(0).PresentAddress_Line3_1 = line3
        DB.Client(0).PresentAddress_Line4_1 = line4
        DB.Client(0).PresentAddress_PostCode_1 = postcode

        If isJoint() Then
            Dim addressClient2 As ClientDataSet.ClientAddressRow = DB.ClientAddress.NewClientAddressRow()
            addressClient2.Street = DB.Client(0).PresentAddress_Line1_2
            addressClient2.District = DB.Client(0).PresentAddress_Line2_2
            addressClient2.Town = DB.Client(0).PresentAddress_Line3_2
            addressClient2.County = DB.Client(0).PresentAddress_Line4_2
            addressClient2.Postcode = DB.Client(0).PresentAddress_PostCode_2
            If Not DB.Client2(0).IsPresentAddress_DateMoved_2Null Then addressClient2.DateMovedIn = DB.Client2(0).PresentAddress_DateMoved_2

            addressClient2.UID = uniqueKey()
            addressClient2.ClientRef = ClientRef
            DB.ClientAddress.AddClientAddressRow(addressClient2)
            mLinkRec = DB.ClientAddresses.NewClientAddressesRow

            mLinkRec.ClientAddressUID = addressClient2.UID
            mLinkRec.Client = Applicant.App2
            mLinkRec.Address_Type = AddressTypes.Previous_Address.ToString
            mLinkRec.UID = uniqueKey()
            mLinkRec.ClientRef = ClientRef
            DB.ClientAddresses.AddClientAddressesRow(mLinkRec)

            DB.Client(0).PresentAddress_Line1_2 = line1
            DB.Client(0).PresentAddress_Line2_2 = line2
            DB.Client(0).PresentAddress_Line3_2 = line3
            DB.Client(0).PresentAddress_Line4_2 = line4
            DB.Client(0).PresentAddress_PostCode_2 = postcode
        End If
    End Sub
#Region " Events and Enumeration"

    'enumerate the commissiion basis
    'so either is fee or commission

    Public Enum CommissionBasis
        ''' <summary>
        ''' Unknown is listed first, so it is the value 0 that an unset CommissionBasis holds.
        ''' </summary>
        Unknown
        Client_Fee
        Proc_Fee
        Indemnity
    End Enum

    Public Delegate Sub MakeFormReadOnly()

    'used for a single product getting a completion or application accepted etc.
    Public Delegate Sub ProductDateCompletedEventHandler(ByVal productID As String, ByVal DateField As ProductDateCompletedType, ByVal newDate As Date)
    ' used for a single product getting a new status

    Public Delegate Sub ProductStatusChangeEventHandler(ByVal productID As String, ByVal newstatus As String)
    ''' <summary>
    ''' Passed as DateField in ProductDateCompletedEventHandler to say which product milestone date
    ''' changed. Members take the values 0 to 4 in the order listed.
    ''' </summary>
    Public Enum ProductDateCompletedType
        Application
        ValuationComplete
        Offered
        Exchanged
        Completed

    End Enum

#End Region

End Class
