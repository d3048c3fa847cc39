''' <summary>
''' Holds one contact's data in a typed ContactData set and moves it between the application and
''' storage, either through the web service or directly through DBtableAccess, depending on the
''' Method of the DBSetting given to a constructor. LoadContact saves pending edits before it
''' replaces the set, then fetches the contact by reference. Save sends only the changed rows, then
''' accepts the changes and refreshes the cached display name. CreateContact and
''' CopyToNewContactFromContact add rows that are stored on the next Save, and the search methods
''' build filtered SQL that is always limited to the user's branch. Failures leave technical text in
''' SystemErrorMessage and a readable message in UserErrorMessage.
''' </summary>
Public Class Contacts

    ''' <summary>
    ''' Its Method value chooses the web service path when it is "WS", and its TempFilePath is where
    ''' unsaved changes are dumped as XML after a failure.
    ''' </summary>
    Private m_DBsetting As DataAccess.DBSetting
    Private m_UserRef As String ' The User who is logging on
    Private m_ContactRef As String
    ''' <summary>
    ''' Only the first constructor sets this. With the two-argument constructor it stays Nothing, so
    ''' the branch clause in SearchForContacts gets a pattern of just "%".
    ''' </summary>
    Private m_UsersBranch As String
    ''' <summary>
    ''' Company name and contact name joined by a CRLF, refreshed after each successful load and
    ''' save.
    ''' </summary>
    Private m_ContactName As String
    Private m_lastError As String
    Private m_UserErrorMessage As String
    ''' <summary>
    ''' LoadContact and FillDataset replace this object outright, so a reference a caller kept from
    ''' before a load still points at the old data.
    ''' </summary>
    Public ContactDataSet As New ContactData


    Public ReadOnly Property UserErrorMessage() As String
        Get
            Return m_UserErrorMessage
        End Get
    End Property
    Public ReadOnly Property SystemErrorMessage() As String
        Get
            Return m_lastError
        End Get
    End Property
    Public ReadOnly Property DataHasChanged() As Boolean
        Get
            Return ContactDataSet.HasChanges
        End Get
    End Property

    Public ReadOnly Property ContactRef() As String
        Get
            Return m_ContactRef
        End Get
    End Property
    Public ReadOnly Property ContactName() As String
        Get
            Return m_ContactName
        End Get
    End Property

    Public Function LoadContactsProducts(ByVal ContactRef As String) As Boolean

        Dim clientProductsDataSet As DataSet
        ' Picks new-business products that are not yet complete and were introduced by the given
        ' contact.
        Dim Sql As String = "SELECT ClientProducts.* FROM [ClientProducts] WHERE [NewBusinessComplete] Is Null AND [NewBusiness]<>0 AND [Introducer]=" & dbS(ContactRef)
        clientProductsDataSet = GetDataSet(Sql, m_DBsetting, "")

        'copy Client Products to ContactData
        If Not clientProductsDataSet Is Nothing Then
            ' GetDataSet tries to not return the same table name as any existing datables names in the calling client dataset
            ' There is very little chance of a problem here because there is only one datatable in the GetDataSet
            clientProductsDataSet.Tables(0).TableName = "ContactsProducts"
            ' Merge adds the products beside the contact rows already in the set rather than
            ' replacing them.
            ContactDataSet.Merge(clientProductsDataSet)
            Return True
        End If
        ' Reached only when GetDataSet returned Nothing; ContactDataSet is left as it was.
        Return False

    End Function

    ''' <summary>
    ''' A reference equal to the current one returns True without reading storage again. Pending
    ''' edits are saved first, and if that save fails nothing is loaded.
    ''' </summary>
    Public Function LoadContact(ByVal contactRef As String) As Boolean

        ' if we already have this contact Nothing to do
        If Not contactRef Is Nothing AndAlso m_ContactRef = contactRef Then Return True

        ' commit the last contact before changing
        If ContactDataSet.HasChanges AndAlso Not Save() Then Return False

        Dim OK As Boolean
        If m_DBsetting.Method = "WS" Then
            Try
                Dim ws As crmWS = GetWS(m_DBsetting)
                ' The web service returns a whole ContactData that becomes the new set.
                ContactDataSet = ws.ContactLoad(Publics.LoginToken.GetToken(), contactRef)
                ws = Nothing
            Catch ex As Exception
                RecordToErrorTextFile(ex, m_DBsetting, "Error loading contact data from web")
                m_lastError = ex.ToString
                Return False
            End Try
            ' A Nothing result is reported to the user as a connection or firewall problem.
            If ContactDataSet Is Nothing Then
                m_UserErrorMessage = "Problem loading database, Please check your internet connection and/or your firewall settings"
                OK = False
                Return False
            Else
                OK = True
            End If
        Else
            OK = FillDataset(contactRef)
        End If

        ' An empty first table means the contact was not found, so the current reference is
        ' cleared and False is returned.
        If ContactDataSet.Tables(0).Rows.Count = 0 Then
            m_ContactRef = ""
            Return False
        End If

        If OK Then
            m_ContactRef = contactRef
            m_ContactName = GetContactRow.Company_Name + vbCrLf + GetContactRow.Contact_Name
        End If
        Return OK

    End Function
    Public Function Save() As Boolean
        ' If we have no changes there is nothing to save
        If Not DataHasChanged Then Return True

        ' do we have some changes to make 
        Dim changedData As DataSet = ContactDataSet.GetChanges()

        ' GetChanges hands back a separate DataSet, so anything done to changedData here does not
        ' reach ContactDataSet.
        UpdateModifedRows(changedData, m_UserRef)

        Dim OK As Boolean
        If m_DBsetting.Method = "WS" Then
            Dim ws As crmWS = GetWS(m_DBsetting)
' Retry target; the same service proxy created above is reused on every attempt.
Try_again:
            Try
                Dim saveResult As SaveResult = ws.ContactSave(Publics.LoginToken.GetToken(), m_ContactRef, changedData)
                OK = saveResult.Success
                ' A failure the server reports arrives as a result, not an exception, and is kept
                ' as the server's text plus a generic user message.
                If Not saveResult.Success Then
                    m_lastError = saveResult.LastError
                    m_UserErrorMessage = "Unknown error on server, data not saved"
                End If
            Catch e As Exception
                m_lastError = e.ToString
                ' Choosing Retry on either prompt goes back to the send. The second prompt warns
                ' that Cancel drops the entered data.
                If isConnectionError(e.Message) Then

                    If MsgBox("Unable to connect to the remote server, Please check you are connected to the internet.", MsgBoxStyle.RetryCancel, "Save Contact Failed") = MsgBoxResult.Retry Then GoTo Try_again
                    If MsgBox("Click Retry to save the data, Click Cancel to delete the data you have entered, Please check you are connected to the internet.", MsgBoxStyle.RetryCancel, "Unable to connect to the remote server") = MsgBoxResult.Retry Then GoTo Try_again
                    m_UserErrorMessage = "Failed To save contact changes"
                End If
                ' An expired token is renewed once per failure, and the save is retried if renewal
                ' succeeds.
                If isTokenError(e.Message) Then
                    If LoginToken.ReNewExpiredToken Then GoTo Try_again
                End If
                RecordToErrorTextFile(e, m_DBsetting, "WS saveContact failed")

                'We can not save anything, so we need to tell the user the truth

                ContactDataSet.WriteXml(m_DBsetting.TempFilePath + m_ContactRef + " Unsaved Contact Changes.xml")

                ' AcceptChanges is skipped, so the edits stay pending in ContactDataSet and
                ' DataHasChanged stays True.
                Return False
            End Try
        Else
            ' On the direct path, FillDataset writes the change set and replaces ContactDataSet
            ' with the data held by DBtableAccess.
            OK = FillDataset(m_ContactRef, changedData)
            If Not OK Then Return False
        End If

        ' Clearing the pending state means the next LoadContact or CreateContact does not try to
        ' save the same edits again.
        ContactDataSet.AcceptChanges()
        m_ContactName = GetContactRow.Company_Name + vbCrLf + GetContactRow.Contact_Name
        Return OK

    End Function

    ''' <summary>
    ''' Reads the Contacts table into a new ContactData, for one reference or for every row when
    ''' contactRef is Nothing. It then writes any change set passed in, swaps the result into
    ''' ContactDataSet and trims it. On an exception it logs the error, writes the change set to an
    ''' XML file named after the contact, sets both messages and returns False with ContactDataSet
    ''' unchanged.
    ''' </summary>
    Public Function FillDataset(ByVal contactRef As String, Optional ByVal ChangedDataToSave As DataSet = Nothing) As Boolean
        Dim Db As New DBtableAccess(m_DBsetting)
        Db.TempDS = New ContactData
        Db.AddTable("Contacts")
        Try
            If contactRef IsNot Nothing Then
                Db.Read("select * from [TABLE] where [ContactRef] = ", contactRef)
            Else
                Db.Read("select * from [TABLE]", Nothing)
            End If
            If Not IsNothing(ChangedDataToSave) Then Db.Save(ChangedDataToSave)

        Catch ex As Exception
            Dim ErrorMsg As String = "Error in Function FillDataset on table " + Db.CurrentTable.TableName + ", contact " + contactRef
            RecordToErrorTextFile(ex, m_DBsetting, ErrorMsg)
            If Not IsNothing(ChangedDataToSave) Then ChangedDataToSave.WriteXml(m_DBsetting.TempFilePath + "Contact error " + contactRef + ".xml")
            m_lastError = ErrorMsg & ex.ToString
            m_UserErrorMessage = "Error saving contact information, please see error log for more details"
            Return False
        End Try

        Db.Close()
        ' The swap happens only after the read and any save have succeeded.
        ContactDataSet = Db.TempDS

        TrimDB(ContactDataSet)
        Return True
    End Function

    ''' <summary>
    ''' The settings are shared with Publics.LoginToken so that token renewal during Save uses the
    ''' same connection. A non-empty token is installed at once.
    ''' </summary>
    Public Sub New(ByVal DBvalue As DataAccess.DBSetting, _
                   ByVal CurrentUserRef As String, ByVal BranchName As String, Optional ByVal token As String = "")

        m_DBsetting = DBvalue
        m_UserRef = CurrentUserRef  'Keep a copy so we know who locked the property
        Publics.LoginToken.m_DBvalue = DBvalue
        m_UsersBranch = BranchName
        If token <> "" Then
            LoginToken.SetToken(token)
        End If
    End Sub


    ''' <summary>
    ''' Leaves the user's branch unset and does not touch the login token.
    ''' </summary>
    Public Sub New(ByVal DBvalue As DataAccess.DBSetting, _
                   ByVal CurrentUserRef As String)

        m_DBsetting = DBvalue
        m_UserRef = CurrentUserRef  'Keep a copy so we know who locked the property
        Publics.LoginToken.m_DBvalue = DBvalue

    End Sub

    ''' <summary>
    ''' The current contact is saved first, and Nothing is returned if that fails. The new row gets
    ''' generated ContactRef and UID values and is stored only on a later Save. m_ContactRef moves
    ''' to the new row, so that Save sends it under its own reference.
    ''' </summary>
    Public Function CreateContact(ByVal contactType As String) As ContactData.ContactsRow

        ' save the current contact
        If Not Save() Then Return Nothing
        Dim ContactRow As ContactData.ContactsRow
        ContactRow = ContactDataSet.Contacts.NewContactsRow
        ContactRow.ContactRef = uniqueKey()
        ContactRow.Type = contactType
        ContactRow.UID = uniqueKey()
        ContactRow.Introducer = False
        ContactDataSet.Contacts.AddContactsRow(ContactRow)
        m_ContactRef = ContactRow.ContactRef

        Return ContactRow

    End Function
    ''' <summary>
    ''' Each non-empty filter adds a clause joined with " and ". "Introducer" matches the flag or
    ''' the type, "All" adds no type clause, branch "all" adds nothing and "" keeps blank
    ''' contact_branch only, and Status "all" or "" adds nothing. With contactType "Client", company
    ''' "Ab" and the other defaults, the clauses are the Client type, Company_Name like dbS("Ab%"),
    ''' Status = dbS("Active") and the user-branch clause.
    ''' </summary>
    Public Function SearchForContacts(ByVal contactType As String, Optional ByVal company As String = "", Optional ByVal postcode As String = "", Optional ByVal name As String = "", Optional ByVal branch As String = "all", Optional ByVal Status As String = "Active", Optional ByVal ContactReference As String = "") As DataSet ' branch = "" if only contacts with  a contact_branch set should appear, =all if all contacts should appear
        Dim Db As DataSet = New DataSet()
        Dim Sql As String = "SELECT ContactRef,Company_Name,Contact_Name,Tel_No,contact_branch,Mobile,[Type],"
        Sql += "Introducer,Address_Line1,Address_Line2,Address_Line3,Address_Line4,Post_code,Branch, Email,"
        Sql += "ContactReference,Status,Commission_Split,Commission_Value FROM Contacts "
        Dim where As String = ""
        If contactType = "Introducer" Then
            where = where & "(Introducer <> 0 OR [Type] = " & dbS(contactType) & ")"
        ElseIf contactType = "All" Then
        Else
            where = where & "[Type] = " & dbS(contactType)
        End If

        If company <> "" Then
            If where <> "" Then where = where & " and "
            where = where & "Company_Name like " & dbS(company & "%")
        End If
        If postcode <> "" Then
            If where <> "" Then where = where & " and "
            where = where & "Post_Code like " & dbS(postcode & "%")
        End If
        If name <> "" Then
            If where <> "" Then where = where & " and "
            where = where & "Contact_Name like " & dbS(name & "%")
        End If
        ' Trim and ToLower apply only to choosing the case; the like pattern uses branch as it was
        ' passed.
        Dim search As String = branch.Trim.ToLower
        If search = "all" Then
        ElseIf search = "" Then
            If where <> "" Then where = where & " and "
            where = where & "(contact_branch is null OR contact_branch = '')"
        Else
            If where <> "" Then where = where & " and "
            where = where & "(contact_branch like " & dbS(branch & "%") & ")"
        End If
        Dim searchStatus As String = Status.Trim.ToLower
        If searchStatus <> "all" Then
            If searchStatus = "" Then
            Else
                If where <> "" Then where = where & " and "
                where = where & "Status = " & dbS(Status)
            End If
        End If
        If ContactReference.Trim <> "" Then
            If where <> "" Then where = where & " and "
            where = where & "ContactReference like " & dbS(ContactReference & "%")
        End If

        ' The user-branch clause is always appended, so the WHERE below is always present.
        If where <> "" Then where = where & " and "
        ' check user branches 
        where = where & "(Branch is null OR Branch = '' OR Branch like " & dbS(m_UsersBranch & "%") & ")"

        If where <> "" Then where = " WHERE " & where

        Db = GetDataSet(Sql & where, m_DBsetting, "")
        ' Give the name of the table now rather than relying on the name form the database
        If Not Db Is Nothing Then Db.Tables(0).TableName = "Contacts"

        Return Db

    End Function

    Public Function GetContactsByContactType(ByVal contactType As String) As ContactData.ContactsDataTable
        Return GetContactByContactTypeCompanyNamePostcode(contactType, String.Empty, String.Empty)
    End Function
    Public Function GetContactsByContactTypeCompanyName(ByVal contactType As String, ByVal companyName As String) As ContactData.ContactsDataTable
        Return GetContactByContactTypeCompanyNamePostcode(contactType, companyName, String.Empty)
    End Function
    ''' <summary>
    ''' Uses the search defaults, so only Active contacts in any contact branch are returned. The
    ''' Contacts table is emptied before the results are merged in.
    ''' </summary>
    Public Function GetContactByContactTypeCompanyNamePostcode(ByVal contactType As String, ByVal companyName As String, ByVal postcode As String) As ContactData.ContactsDataTable
        Dim ds As DataSet = SearchForContacts(contactType, companyName, postcode)
        ContactDataSet.Contacts.Clear()
        If Not ds Is Nothing Then
            ContactDataSet.Merge(ds)
        End If
        ' The row count acts as a Boolean, so any count other than zero makes the first result the
        ' current contact; with no results m_ContactRef is left unchanged.
        If ContactDataSet.Contacts.Rows.Count Then
            m_ContactRef = ContactDataSet.Contacts(0).ContactRef
        End If

        Return ContactDataSet.Contacts

    End Function

    ''' <summary>
    ''' Always the first Contacts row, which LoadContact and Save use for the display name.
    ''' </summary>
    Public Function GetContactRow() As ContactData.ContactsRow
        Return ContactDataSet.Contacts(0)
    End Function

    Public Function DeleteContact(ByVal contactRef As String) As Boolean

        ' Deletes in storage only; ContactDataSet and m_ContactRef are not touched.
        Return RunSQL("delete from contacts where ContactRef = " & dbS(contactRef), m_DBsetting)


    End Function

    ''' <summary>
    ''' Loads the source contact, creates a new contact of the same type and copies its fields, then
    ''' saves. After this call the new contact is the current one.
    ''' </summary>
    Public Function CopyToNewContactFromContact(ByVal fromContactRef As String) As Boolean
        If Not LoadContact(fromContactRef) Then Return False
        If ContactDataSet.Contacts.Rows.Count = 0 Then Return False

        ' The data set may also hold contacts created since it was loaded: copy the one asked for.
        Dim fromContact As ContactData.ContactsRow = ContactDataSet.Contacts.FindByContactRef(fromContactRef)

        Dim toContact As ContactData.ContactsRow = CreateContact(fromContact.Type)
        If toContact Is Nothing Then Return False
        toContact.Address_Line1 = fromContact.Address_Line1
        toContact.Address_Line2 = fromContact.Address_Line2
        toContact.Address_Line3 = fromContact.Address_Line3
        toContact.Address_Line4 = fromContact.Address_Line4
        toContact.Branch = fromContact.Branch
        ' Typed row getters throw on DBNull, so nullable columns are copied only when set.
        If Not fromContact.IsCommission_SplitNull Then toContact.Commission_Split = fromContact.Commission_Split
        If Not fromContact.IsCommission_ValueNull Then toContact.Commission_Value = fromContact.Commission_Value
        toContact.Company_Name = fromContact.Company_Name
        toContact.Contact_Branch = fromContact.Contact_Branch
        toContact.Contact_Name = fromContact.Contact_Name
        toContact.Created_By = fromContact.Created_By
        If Not fromContact.IsCreated_DateNull Then toContact.Created_Date = fromContact.Created_Date
        toContact.Email = fromContact.Email
        toContact.Fax = fromContact.Fax
        If Not fromContact.IsIntroducerNull Then toContact.Introducer = fromContact.Introducer
        toContact.Introducer_Category = fromContact.Introducer_Category
        toContact.Last_Modified_By = fromContact.Last_Modified_By
        If Not fromContact.IsLast_Modified_DateNull Then toContact.Last_Modified_Date = fromContact.Last_Modified_Date
        toContact.Mobile = fromContact.Mobile
        toContact.Notes = fromContact.Notes
        toContact.Online_password = fromContact.Online_password
        toContact.Online_username = fromContact.Online_username
        toContact.Post_Code = fromContact.Post_Code
        toContact.Salutation = fromContact.Salutation
        toContact.Tel_No = fromContact.Tel_No
        toContact.Web = fromContact.Web
        toContact.ContactReference = fromContact.ContactReference
        toContact.Status = fromContact.Status

        ' The result is the result of saving the new row.
        Return Save()
    End Function

End Class
