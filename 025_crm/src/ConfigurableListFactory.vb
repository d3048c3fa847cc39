' Builds and hands out the definitions of the configurable lists that the list manager edits. Each
' definition is a ConfigurableListDetail with a title, instructions and on-screen fields bound to
' a column or an XML path. A shared catalogue maps each lower-cased group name to a creator
' function. It is built on first use and rebuilt whenever the user's eCDversion differs from the
' one it was built for, and which creators it holds depends on that version and on user flags.
' GetListDetail and GetLists look up or walk the catalogue and call the creators, so every call
' yields fresh controls. The business source code list wires its combo box to a shared handler
' that finds its detail through ConfigurableListDetailBeingEdited, so callers must set that
' property before the user edits and keep it set until the detail's dispose delegate has run.
Imports crmDBA.UserData

Public Class ConfigurableListFactory

    ''' <summary>
    ''' Keyed by GroupName trimmed and lower-cased; each value creates a new detail every time it is
    ''' invoked. It stays Nothing until Catalogue is first read.
    ''' </summary>
    Private Shared mCatalogue As Dictionary(Of String, ConfigurableListDetailCreateDelegate)

    ''' <summary>
    ''' Edition the catalogue was last built for; it starts as the enum's default value, and
    ''' Catalogue compares it on every read to decide whether to rebuild.
    ''' </summary>
    Private Shared mLastCatalogueCorporate As crmDBA.SystemInfo.UserSettings.eCDversion = Nothing


    Private Shared ReadOnly Property Catalogue(Optional ByVal ForceRefresh As Boolean = False) As Dictionary(Of String, ConfigurableListDetailCreateDelegate)
        Get

            'if dictionary not yet created, then create it
            If mCatalogue Is Nothing OrElse GlobalApp.User.UserSettings.GetCDversion = mLastCatalogueCorporate = False Then

                ' Recorded before building so that the next read sees a match and reuses this
                ' dictionary.
                mLastCatalogueCorporate = GlobalApp.User.UserSettings.GetCDversion

                ' A new dictionary replaces the old one, so lists from a previous edition drop out
                ' instead of piling up; AddToCatalogue writes into this field, so it must be
                ' assigned before any add.
                mCatalogue = New Dictionary(Of String, ConfigurableListDetailCreateDelegate)

                'add items to catalogue .........................
                AddToCatalogue(AddressOf CreateMortBusinessTypeListDetail)
                ' Together with the add above, these seven are registered for every edition and
                ' user; each add builds one throwaway detail just to read its group name.
                AddToCatalogue(AddressOf CreateCaseAccountsTypeListDetail)
                AddToCatalogue(AddressOf CreateOfficeLocationsListDetail)
                AddToCatalogue(AddressOf CreateBusinessSourceListDetail)
                AddToCatalogue(AddressOf CreateBusinessSourceCodeListDetail)
                AddToCatalogue(AddressOf CreateDPAOptionsListDetail)
                AddToCatalogue(AddressOf CreateContactHistoryTypeListDetail)
                AddToCatalogue(AddressOf CreateFactFindRepaymentTypeListDetail)
                ' The support check is made only while the catalogue is being built, on first use
                ' or after an edition change.
                If GlobalApp.User.IsSupport Then
                    AddToCatalogue(AddressOf CreateNPWStatusListDetail)
                End If
                ' Edition-specific lists; an edition that matches neither branch gets only the
                ' common lists, plus the support list where it applies.
                If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Sesame Then

                    AddToCatalogue(AddressOf CreateCAGIDetail)
                    AddToCatalogue(AddressOf CreateIncomeProtectionCategoryListDetail)
                    AddToCatalogue(AddressOf CreateCriticalIllnessCategoryListDetail)
                    AddToCatalogue(AddressOf CreateTermAssuranceCategoryListDetail)
                    AddToCatalogue(AddressOf CreateCombinedTermCICCategoryListDetail)
                    AddToCatalogue(AddressOf CreateWholeOfLifeCategoryListDetail)

                    ' Within edition 370, this list is added only when isTelbeRel is set.
                    If GlobalApp.User.UserSettings.isTelbeRel Then
                        AddToCatalogue(AddressOf CreateEstateAgentBranchListDetail)
                    End If

                End If
                ' The two edition checks are separate Ifs, but they compare one edition value
                ' against two different enum members, so at most one branch adds its lists.
                If GlobalApp.User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Lanvalor Then

                    AddToCatalogue(AddressOf CreateLanvalorClientStatusListDetail)
                    AddToCatalogue(AddressOf CreateLanvalorOurServicesListDetail)
                    AddToCatalogue(AddressOf CreateLanvalorLendersListDetail)

                End If

            End If

            ' Returns the cached dictionary itself, so callers enumerate the live catalogue.
            Return mCatalogue

        End Get
    End Property

    ''' <summary>
    ''' Registers a creator under the group name of a detail it builds once for that purpose.
    ''' Dictionary.Add throws ArgumentException if two creators give the same key after trimming and
    ''' lower-casing, for example 'ContactHistoryType' and 'contacthistorytype'.
    ''' </summary>
    Private Shared Sub AddToCatalogue(ByVal CreateTypeListDetail As ConfigurableListDetailCreateDelegate)

        'get an instance of a detail then use it's group name as the key
        Dim ld As ConfigurableListDetail = CreateTypeListDetail()

        mCatalogue.Add(ld.GroupName.Trim.ToLower(), CreateTypeListDetail)

    End Sub

    ''' <summary>
    ''' Finds the creator with the same trim and lower-case normalisation, so ' BusinessSource '
    ''' finds 'businesssource', and then returns a new detail. A name that is not in the current
    ''' catalogue makes the indexer throw KeyNotFoundException. This covers an edition-specific list
    ''' after the edition has changed. A Nothing name fails at Trim.
    ''' </summary>
    Public Shared Function GetListDetail(ByVal GroupName As String) As ConfigurableListDetail

        'get the required list detail from the catalogue
        Dim Del As ConfigurableListDetailCreateDelegate = Catalogue()(GroupName.Trim.ToLower)
        'invoke the delegate function to get an instance of the list detail
        Return Del()

    End Function

    ''' <summary>
    ''' Passing Nothing means no filtering, so every catalogue entry is returned.
    ''' </summary>
    Public Shared Function GetLists() As List(Of ConfigurableListName)
        Return GetLists(Nothing)
    End Function

    ''' <summary>
    ''' Builds a name and title pair for each catalogue entry that passes the filter, in the
    ''' dictionary's enumeration order. The returned name is the normalised key, not the GroupName
    ''' as written. Each entry costs one full detail creation, controls included, just to read its
    ''' Title.
    ''' </summary>
    Public Shared Function GetLists(ByVal filter As String) As List(Of ConfigurableListName)

        Dim lnl As New List(Of ConfigurableListName)

        For Each ki As KeyValuePair(Of String, ConfigurableListDetailCreateDelegate) In Catalogue()
            ' IIf evaluates both arguments, so IncludedInFilter runs even when filter is Nothing;
            ' its own Nothing check makes that call return False, and IIf then picks True.
            If IIf(filter IsNot Nothing, IncludedInFilter(filter, ki.Key), True) Then
                Dim Del As ConfigurableListDetailCreateDelegate = ki.Value
                'invoke the delegate function to get an instance of the list detail
                Dim ld As ConfigurableListDetail = Del()
                lnl.Add(New ConfigurableListName(ki.Key, ld.Title))
            End If
        Next

        Return lnl

    End Function
    ''' <summary>
    ''' True when the group name occurs anywhere in the filter, ignoring case; otherwise the
    ''' function ends without a Return and yields False. Matching is by substring, so the filter
    ''' 'dpaoptions,businesssourcecode' includes 'dpaoptions', 'businesssourcecode' and also
    ''' 'businesssource'. An empty group name gives IndexOf 0 and is included.
    ''' </summary>
    Private Shared Function IncludedInFilter(ByVal filter As String, ByVal groupName As String) As Boolean

        If Not (filter Is Nothing OrElse groupName Is Nothing OrElse filter.ToUpper.IndexOf(groupName.ToUpper) <= -1) Then
            Return True
        End If

    End Function
    'we have to give a reference back to our list manager in a dynamic way and not depend on form level object
    'as this is being used on many forms -- my listmanager is faceless/windowless!
    Public Shared Property ConfigurableListDetailBeingEdited() As ConfigurableListDetail
        Get
            Return mConfigurableListDetailBeingEdited
        End Get
        Set(ByVal value As ConfigurableListDetail)
            mConfigurableListDetailBeingEdited = value
        End Set
    End Property

    ''' <summary>
    ''' Shared across all forms and details, so only one detail can be tracked at a time;
    ''' BusinessSource_SelectedIndexChanged and BusinessSourceCodeListDetailDispose both do nothing
    ''' while it is Nothing.
    ''' </summary>
    Private Shared mConfigurableListDetailBeingEdited As ConfigurableListDetail = Nothing
    '================================================================================

    Private Delegate Function ConfigurableListDetailCreateDelegate() As ConfigurableListDetail

    ''' <summary>
    ''' Each of the five insurance category lists follows this pattern: one required Category text
    ''' box stored in ItemValue, then the shared Record Status and Display Order fields, so
    ''' Fields(0) is the category box.
    ''' </summary>
    Private Shared Function CreateIncomeProtectionCategoryListDetail() As ConfigurableListDetail

        Dim ld As New ConfigurableListDetail("incomeprotectioncategory", "Income Protection Category Options")
        ld.ListInstructions = "Income Protection Category Options appear in a dropdown list on product details screen for insurance products, where sub type is 'Income Protection'"

        Dim tbCategory As New TextBox
        tbCategory.Size = New Size(250, 20)
        tbCategory.MaxLength = 250
        ld.Fields.Add(New ConfigurableListField("Category", tbCategory, ListsDetailFieldOptionality.Required, "ItemValue", FieldDbDataType.IsColumnData))

        ld.Fields.Add(RecordStatusListField())
        ld.Fields.Add(DisplaySequenceListField())
        ld.Fields.Item(0).ScreenControl.Focus()

        Return ld

    End Function

    ''' <summary>
    ''' Same layout as the income protection list; only the group name, title and instructions
    ''' differ, and the same holds for the next three creators.
    ''' </summary>
    Private Shared Function CreateCriticalIllnessCategoryListDetail() As ConfigurableListDetail

        Dim ld As New ConfigurableListDetail("criticalillnesscategory", "Critical Illness Category Options")
        ld.ListInstructions = "Critical Illness Category Options appear in a dropdown list on product details screen for insurance products, where sub type is 'Critical Illness'"

        Dim tbCategory As New TextBox
        tbCategory.Size = New Size(250, 20)
        tbCategory.MaxLength = 250
        ld.Fields.Add(New ConfigurableListField("Category", tbCategory, ListsDetailFieldOptionality.Required, "ItemValue", FieldDbDataType.IsColumnData))

        ld.Fields.Add(RecordStatusListField())
        ld.Fields.Add(DisplaySequenceListField())
        ld.Fields.Item(0).ScreenControl.Focus()

        Return ld

    End Function

    Private Shared Function CreateTermAssuranceCategoryListDetail() As ConfigurableListDetail

        Dim ld As New ConfigurableListDetail("termassurancecategory", "Term Assurance Category Options")
        ld.ListInstructions = "Term Assurance Category Options appear in a dropdown list on product details screen for insurance products, where sub type is 'Term Assurance'"

        Dim tbCategory As New TextBox
        tbCategory.Size = New Size(250, 20)
        tbCategory.MaxLength = 250
        ld.Fields.Add(New ConfigurableListField("Category", tbCategory, ListsDetailFieldOptionality.Required, "ItemValue", FieldDbDataType.IsColumnData))

        ld.Fields.Add(RecordStatusListField())
        ld.Fields.Add(DisplaySequenceListField())
        ld.Fields.Item(0).ScreenControl.Focus()

        Return ld

    End Function

    Private Shared Function CreateCombinedTermCICCategoryListDetail() As ConfigurableListDetail

        Dim ld As New ConfigurableListDetail("combinedtermciccategory", "Combined Term / CIC Category Options")
        ld.ListInstructions = "Combined Term / CIC Category Options appear in a dropdown list on product details screen for insurance products, where sub type is 'Combined Term / CIC'"

        Dim tbCategory As New TextBox
        tbCategory.Size = New Size(250, 20)
        tbCategory.MaxLength = 250
        ld.Fields.Add(New ConfigurableListField("Category", tbCategory, ListsDetailFieldOptionality.Required, "ItemValue", FieldDbDataType.IsColumnData))

        ld.Fields.Add(RecordStatusListField())
        ld.Fields.Add(DisplaySequenceListField())
        ld.Fields.Item(0).ScreenControl.Focus()

        Return ld

    End Function

    Private Shared Function CreateWholeOfLifeCategoryListDetail() As ConfigurableListDetail

        Dim ld As New ConfigurableListDetail("wholeoflifecategory", "Whole Of Life Category Options")
        ld.ListInstructions = "Whole Of Life Category Options appear in a dropdown list on product details screen for insurance products, where sub type is 'Whole Of Life'"

        Dim tbCategory As New TextBox
        tbCategory.Size = New Size(250, 20)
        tbCategory.MaxLength = 250
        ld.Fields.Add(New ConfigurableListField("Category", tbCategory, ListsDetailFieldOptionality.Required, "ItemValue", FieldDbDataType.IsColumnData))

        ld.Fields.Add(RecordStatusListField())
        ld.Fields.Add(DisplaySequenceListField())
        ld.Fields.Item(0).ScreenControl.Focus()

        Return ld

    End Function

    ''' <summary>
    ''' Only one field, with no Record Status or Display Order, so this screen sets no status or
    ''' sequence for the list's rows.
    ''' </summary>
    Private Shared Function CreateFactFindRepaymentTypeListDetail() As ConfigurableListDetail

        Dim ld As New ConfigurableListDetail("factfindrepaymenttype", "Fact Find Mortgage Repayment Types")

        Dim tbRepaymentType As New TextBox
        tbRepaymentType.Size = New Size(250, 20)
        tbRepaymentType.MaxLength = 250
        ld.Fields.Add(New ConfigurableListField("Type", tbRepaymentType, ListsDetailFieldOptionality.Required, "ItemValue", FieldDbDataType.IsColumnData))

        ld.Fields.Item(0).ScreenControl.Focus()

        Return ld

    End Function

    ''' <summary>
    ''' The type is stored in ItemValue and a short code of up to 50 characters in the Code column;
    ''' both are required.
    ''' </summary>
    Private Shared Function CreateMortBusinessTypeListDetail() As ConfigurableListDetail

        Dim ld As New ConfigurableListDetail("mortbusinesstype", "Mortgage Business Type")

        Dim tbBusinessType As New TextBox
        tbBusinessType.Size = New Size(250, 20)
        tbBusinessType.MaxLength = 250
        ld.Fields.Add(New ConfigurableListField("Type", tbBusinessType, ListsDetailFieldOptionality.Required, "ItemValue", FieldDbDataType.IsColumnData))

        Dim tbBusinessTypeCode As New TextBox
        tbBusinessTypeCode.Size = New Size(120, 20)
        tbBusinessTypeCode.MaxLength = 50
        ld.Fields.Add(New ConfigurableListField("Code", tbBusinessTypeCode, ListsDetailFieldOptionality.Required, "Code", FieldDbDataType.IsColumnData))

        ld.Fields.Item(0).ScreenControl.Focus()

        Return ld

    End Function

    ''' <summary>
    ''' Same two-field shape as the mortgage business type list, with the type in ItemValue and the
    ''' code in Code.
    ''' </summary>
    Private Shared Function CreateCaseAccountsTypeListDetail() As ConfigurableListDetail

        Dim ld As New ConfigurableListDetail("caseaccountstype", "Case Accounts Type")

        Dim tbCaseAccountsType As New TextBox
        tbCaseAccountsType.Size = New Size(250, 20)
        tbCaseAccountsType.MaxLength = 250
        ld.Fields.Add(New ConfigurableListField("Type", tbCaseAccountsType, ListsDetailFieldOptionality.Required, "ItemValue", FieldDbDataType.IsColumnData))

        Dim tbCaseAccountsTypeCode As New TextBox
        tbCaseAccountsTypeCode.Size = New Size(120, 20)
        tbCaseAccountsTypeCode.MaxLength = 50
        ld.Fields.Add(New ConfigurableListField("Code", tbCaseAccountsTypeCode, ListsDetailFieldOptionality.Required, "Code", FieldDbDataType.IsColumnData))

        ld.Fields.Item(0).ScreenControl.Focus()

        Return ld

    End Function

    ''' <summary>
    ''' Office and phone number are required; the address may be left blank.
    ''' </summary>
    Private Shared Function CreateOfficeLocationsListDetail() As ConfigurableListDetail

        Dim ld As New ConfigurableListDetail("officelocations", "Office Location")

        Dim tbOffice As New TextBox
        tbOffice.Size = New Size(250, 20)
        tbOffice.MaxLength = 250
        ld.Fields.Add(New ConfigurableListField("Office", tbOffice, ListsDetailFieldOptionality.Required, "ItemValue", FieldDbDataType.IsColumnData))

        Dim tbPhone As New TextBox
        tbPhone.Size = New Size(150, 20)
        tbPhone.MaxLength = 50
        ld.Fields.Add(New ConfigurableListField("Phone No.", tbPhone, ListsDetailFieldOptionality.Required, "ContactTel", FieldDbDataType.IsColumnData))

        Dim tbAddress As New TextBox
        tbAddress.Size = New Size(250, 20)
        tbAddress.MaxLength = 250
        ld.Fields.Add(New ConfigurableListField("Address", tbAddress, ListsDetailFieldOptionality.Optional, "Address", FieldDbDataType.IsColumnData))

        ld.Fields.Item(0).ScreenControl.Focus()

        Return ld

    End Function

    ''' <summary>
    ''' The Code/Ref Label value saved here in the Code column becomes the caption of the Code/Ref
    ''' field on the business source code screen when this source is picked. That value is capped at
    ''' 25 characters.
    ''' </summary>
    Private Shared Function CreateBusinessSourceListDetail() As ConfigurableListDetail

        Dim ld As New ConfigurableListDetail("businesssource", "Business Source")
        ld.ListInstructions = "Business Source values appear in a dropdown list on various screens, including..." & vbCrLf & vbCrLf & "Create Client, Client Admin, Reports"

        'Create Client
        'Client Admin
        'Reports

        Dim tbSource As New TextBox
        tbSource.Size = New Size(250, 20)
        tbSource.MaxLength = 250
        ld.Fields.Add(New ConfigurableListField("Source", tbSource, ListsDetailFieldOptionality.Required, "ItemValue", FieldDbDataType.IsColumnData))

        Dim tbSource_Code As New TextBox
        tbSource_Code.Size = New Size(100, 20)
        tbSource_Code.MaxLength = 25
        ld.Fields.Add(New ConfigurableListField("Code/Ref Label", tbSource_Code, ListsDetailFieldOptionality.Required, "Code", FieldDbDataType.IsColumnData))

        ld.Fields.Add(RecordStatusListField())
        ld.Fields.Add(DisplaySequenceListField())

        ld.Fields.Item(0).ScreenControl.Focus()

        Return ld


    End Function

    ''' <summary>
    ''' Defines child rows of Business Source: each code row stores its parent source in
    ''' SubGroupName, its code text in ItemValue and a reporting code in Code. The parent combo is
    ''' filled once, at creation, so sources added later appear only in a detail created after that.
    ''' </summary>
    Private Shared Function CreateBusinessSourceCodeListDetail() As ConfigurableListDetail

        Dim ld As New ConfigurableListDetail("businesssourcecode", "Business Source Code / Ref")
        ld.ListInstructions = "Code values appear in a dropdown list on the Create Client Screen" & vbCrLf & "and vary according to the selected Business Source." & vbCrLf & vbCrLf & "You can associate multiple Codes with each Business Source"

        ld.DetailInstructions = "Each Code must be associated with a particular Business Source."

        Dim cb As New ComboBox
        With cb
            .DropDownStyle = ComboBoxStyle.DropDownList
            .Size = New Size(250, 20)

            Try
                '.......................
                Dim businessSourceRows As ListsRow() = Nothing
                With GlobalApp.User
                    ' Rows of group BusinessSource are narrowed to Active status and then put in
                    ' display sequence. They are added as ListsRow objects so that the change
                    ' handler can read each row's Code.
                    businessSourceRows = .GetListRowsInSequence(.GetListRowsByStatus(.GetListRowsByGroupName("BusinessSource"), "Active"))
                End With
                ' Nothing or an empty array leaves the combo empty instead of failing.
                If businessSourceRows IsNot Nothing AndAlso businessSourceRows.Length > 0 Then
                    For Each lr As ListsRow In businessSourceRows
                        .Items.Add(lr)
                    Next
                End If
                '.......................

            Catch ex As Exception
                ' A load failure is reported but not rethrown, so the detail is still returned
                ' with an empty Business Source combo.
                MessageBox.Show("Business Source values could not be loaded." & vbCrLf & vbCrLf & ex.Message, ld.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try


        End With

        ld.Fields.Add(New ConfigurableListField("Business Source", cb, ListsDetailFieldOptionality.Required, "SubGroupName", FieldDbDataType.IsColumnData))

        Dim tbCode As New TextBox
        tbCode.Size = New Size(250, 20)
        tbCode.MaxLength = 250
        ld.Fields.Add(New ConfigurableListField("Code/Ref", tbCode, ListsDetailFieldOptionality.Required, "ItemValue", FieldDbDataType.IsColumnData))

        Dim tbCodeReference As New TextBox
        tbCodeReference.Size = New Size(100, 20)
        tbCodeReference.MaxLength = 20
        ld.Fields.Add(New ConfigurableListField("Reporting Code", tbCodeReference, ListsDetailFieldOptionality.Required, "Code", FieldDbDataType.IsColumnData))

        ld.Fields.Add(RecordStatusListField())
        ld.Fields.Add(DisplaySequenceListField())

        ld.Fields.Item(0).ScreenControl.Focus()

        ' The handler is attached only after the fields exist, because it looks up the Code/Ref
        ' field; the dispose delegate set next detaches it.
        AddHandler cb.SelectedIndexChanged, AddressOf BusinessSource_SelectedIndexChanged

        ld.ConfigurableListDetailDisposeDelegate = AddressOf BusinessSourceCodeListDetailDispose


        Return ld

    End Function

    ''' <summary>
    ''' Shows the selected source's Code as the caption of the Code/Ref field. For example, picking
    ''' a source whose Code is 'Policy No' sets the caption to 'Policy No'. A source with an empty
    ''' Code, or no selection, resets the caption to 'Code / Ref'. The detail is found through the
    ''' shared property, not the sender, so that property must point at the detail that owns this
    ''' combo.
    ''' </summary>
    Private Shared Sub BusinessSource_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        'update the label
        Dim ld As ConfigurableListDetail = ConfigurableListFactory.ConfigurableListDetailBeingEdited
        If ld Is Nothing = False Then
            Dim l As String = "Code / Ref"
            Dim lr As ListsRow = CType(CType(sender, ComboBox).SelectedItem, ListsRow)
            If lr Is Nothing = False Then
                If lr.Code <> String.Empty Then l = lr.Code
            End If
            ld.GetFieldByScreenLabelText("Code/Ref").ScreenLabelControl.Text = l
        End If
    End Sub

    ''' <summary>
    ''' Removes the change handler from the Business Source combo of the detail being edited. It
    ''' must run while ConfigurableListDetailBeingEdited still refers to that detail, or the handler
    ''' stays attached to the old combo.
    ''' </summary>
    Private Shared Sub BusinessSourceCodeListDetailDispose()
        Dim ld As ConfigurableListDetail = ConfigurableListFactory.ConfigurableListDetailBeingEdited
        If ld Is Nothing = False Then
            Dim fld As ConfigurableListField = ld.GetFieldByScreenLabelText("Business Source")
            If fld Is Nothing = False Then
                Dim cb As ComboBox = CType(fld.ScreenControl, ComboBox)
                RemoveHandler cb.SelectedIndexChanged, AddressOf BusinessSource_SelectedIndexChanged
            End If
        End If
    End Sub


    ''' <summary>
    ''' The status text goes in ItemValue, followed by the shared Record Status and Display Order
    ''' fields.
    ''' </summary>
    Private Shared Function CreateLanvalorClientStatusListDetail() As ConfigurableListDetail

        Dim ld As New ConfigurableListDetail("lanvalorclientstatus", "Client Status")
        ld.ListInstructions = "Status values appear in a dropdown list on the Create Client screen."
        ld.DetailInstructions = "The Sequence dictates the order in which Status values appear" & vbCrLf & "in the dropdown list on the Create Client screen."

        Dim tb As New TextBox
        tb.Size = New Size(250, 20)
        tb.MaxLength = 250

        ld.Fields.Add(New ConfigurableListField("Client Status", tb, ListsDetailFieldOptionality.Required, "ItemValue", FieldDbDataType.IsColumnData))

        ld.Fields.Add(RecordStatusListField())
        ld.Fields.Add(DisplaySequenceListField())

        ld.Fields.Item(0).ScreenControl.Focus()

        Return ld

    End Function

    ''' <summary>
    ''' Category is kept in the row's XML under LanvalorServiceCategory, not in a column. The combo
    ''' starts with nothing selected, so the user must pick one of the three categories. This list
    ''' has no status or sequence fields.
    ''' </summary>
    Private Shared Function CreateLanvalorOurServicesListDetail() As ConfigurableListDetail

        Dim ld As New ConfigurableListDetail("lanvalorourservices", "Our Services")
        ld.ListInstructions = "Service descriptions appear on the Our Services screen." & vbCrLf & vbCrLf & "Three values should be entered, one for each Category."

        Dim tb As New TextBox
        tb.Size = New Size(350, 20)
        tb.MaxLength = 250
        ld.Fields.Add(New ConfigurableListField("Service", tb, ListsDetailFieldOptionality.Required, "ItemValue", FieldDbDataType.IsColumnData))

        Dim cb As New ComboBox
        With cb
            .DropDownStyle = ComboBoxStyle.DropDownList
            .Size = New Size(150, 20)
            .Items.Add("Looking")
            .Items.Add("Found")
            .Items.Add("Remortgage")
        End With
        ld.Fields.Add(New ConfigurableListField("Category", cb, ListsDetailFieldOptionality.Required, "LanvalorServiceCategory", FieldDbDataType.IsXmlData))

        ld.Fields.Item(0).ScreenControl.Focus()

        Return ld

    End Function

    ''' <summary>
    ''' Has a Record Status field but no Display Order field.
    ''' </summary>
    Private Shared Function CreateLanvalorLendersListDetail() As ConfigurableListDetail

        Dim ld As New ConfigurableListDetail("lanvalorlenders", "Lender")
        ld.ListInstructions = "Lenders appear in a dropdown list on the Client Contact History screen."

        Dim tb As New TextBox
        tb.Size = New Size(300, 20)
        tb.MaxLength = 250
        ld.Fields.Add(New ConfigurableListField("Lender", tb, ListsDetailFieldOptionality.Required, "ItemValue", FieldDbDataType.IsColumnData))

        ld.Fields.Add(RecordStatusListField())

        ld.Fields.Item(0).ScreenControl.Focus()

        Return ld

    End Function

    ''' <summary>
    ''' The Opt-out choice is stored in the row's XML under DPAOptout. Its combo offers Yes and No
    ''' with no default selection.
    ''' </summary>
    Private Shared Function CreateDPAOptionsListDetail() As ConfigurableListDetail

        Dim ld As New ConfigurableListDetail("dpaoptions", "Data Protection Act Option")
        ld.ListInstructions = "DPA Options appear in a dropdown list on the Client Contacts screen." & vbCrLf & vbCrLf & "Two values should be entered, one for each Opt-out value."

        Dim tb As New TextBox
        tb.Size = New Size(350, 20)
        tb.MaxLength = 250
        ld.Fields.Add(New ConfigurableListField("Option", tb, ListsDetailFieldOptionality.Required, "ItemValue", FieldDbDataType.IsColumnData))

        Dim cb As New ComboBox
        With cb
            .DropDownStyle = ComboBoxStyle.DropDownList
            .Size = New Size(50, 20)
            .Items.Add("Yes")
            .Items.Add("No")
        End With
        ld.Fields.Add(New ConfigurableListField("Opt-out", cb, ListsDetailFieldOptionality.Required, "DPAOptout", FieldDbDataType.IsXmlData))

        ld.Fields.Item(0).ScreenControl.Focus()

        Return ld

    End Function

    ''' <summary>
    ''' The group name is mixed case, but its catalogue key is 'contacthistorytype', so
    ''' GetListDetail finds it with either spelling.
    ''' </summary>
    Private Shared Function CreateContactHistoryTypeListDetail() As ConfigurableListDetail

        Dim ld As New ConfigurableListDetail("ContactHistoryType", "Client Contact History Type")
        ld.ListInstructions = "Contact Types appear in a dropdown list on the Client Contact History screen."

        Dim tb As New TextBox
        tb.Size = New Size(300, 20)
        tb.MaxLength = 250
        ld.Fields.Add(New ConfigurableListField("Contact Type", tb, ListsDetailFieldOptionality.Required, "ItemValue", FieldDbDataType.IsColumnData))

        Dim chb As New CheckBox()
        chb.Checked = False
        ' Saved in the row's XML under IsMeeting rather than in a column, starting unchecked.
        ld.Fields.Add(New ConfigurableListField("Is a meeting", chb, ListsDetailFieldOptionality.Required, "IsMeeting", FieldDbDataType.IsXmlData))

        ld.Fields.Add(RecordStatusListField())
        ld.Fields.Add(DisplaySequenceListField())

        ld.Fields.Item(0).ScreenControl.Focus()

        Return ld

    End Function

    ''' <summary>
    ''' Uses each kind of mapping: six text boxes bound to columns, the shared Display Order field,
    ''' and a combo and a check box bound to nested XML paths such as JH/MyCheckbox/anotherxmlnode.
    ''' </summary>
    Private Shared Function CreateMyTestListDetail() As ConfigurableListDetail

        Dim ld As New ConfigurableListDetail("mytestlist", "Developer Test List")
        ld.ListInstructions = "These are the list instructions for adding/editing..." & vbCrLf & vbCrLf & "MyTest List Item"
        ld.DetailInstructions = "These are the detail instructions for adding/editing..." & vbCrLf & vbCrLf & "MyTest List Item"

        Dim t As New TextBox()
        t.Size = New Size(250, 20)
        t.MaxLength = 250
        ld.Fields.Add(New ConfigurableListField("ItemValue", t, ListsDetailFieldOptionality.Required, "ItemValue", FieldDbDataType.IsColumnData))

        t = New TextBox
        t.Size = New Size(50, 20)
        t.MaxLength = 50
        ld.Fields.Add(New ConfigurableListField("Code", t, ListsDetailFieldOptionality.Required, "Code", FieldDbDataType.IsColumnData))

        t = New TextBox
        t.Size = New Size(100, 20)
        t.MaxLength = 100
        ld.Fields.Add(New ConfigurableListField("NearestTube", t, ListsDetailFieldOptionality.Optional, "NearestTube", FieldDbDataType.IsColumnData))

        t = New TextBox
        t.Size = New Size(250, 20)
        t.MaxLength = 250
        ld.Fields.Add(New ConfigurableListField("Address", t, ListsDetailFieldOptionality.Optional, "Address", FieldDbDataType.IsColumnData))
        t = New TextBox
        t.Size = New Size(250, 20)
        t.MaxLength = 250
        ld.Fields.Add(New ConfigurableListField("SubGroupName", t, ListsDetailFieldOptionality.Optional, "SubGroupName", FieldDbDataType.IsColumnData))

        t = New TextBox
        t.Size = New Size(80, 20)
        t.MaxLength = 80
        ld.Fields.Add(New ConfigurableListField("ContactTel", t, ListsDetailFieldOptionality.Optional, "ContactTel", FieldDbDataType.IsColumnData))

        ld.Fields.Add(DisplaySequenceListField())

        Dim cb As New ComboBox
        With cb
            .DropDownStyle = ComboBoxStyle.DropDownList
            .Size = New Size(150, 20)
            .Items.Add("Item A")
            .Items.Add("Item B")
            .Items.Add("Item C")
        End With
        ld.Fields.Add(New ConfigurableListField("Combo Test", cb, ListsDetailFieldOptionality.Required, "JH/MyCombobox", FieldDbDataType.IsXmlData))

        Dim ch As New CheckBox
        ld.Fields.Add(New ConfigurableListField("Checkbox Test", ch, ListsDetailFieldOptionality.Required, "JH/MyCheckbox/anotherxmlnode", FieldDbDataType.IsXmlData))

        ld.Fields.Item(0).ScreenControl.Focus()

        Return ld

    End Function

    ''' <summary>
    ''' Only the full name is stored in a column. Sex and the address lines are kept in the row's
    ''' XML, the address parts under an Address node, and the postcode is capped at 10 characters.
    ''' </summary>
    Private Shared Function CreatePeopleListDetail() As ConfigurableListDetail

        Dim ld As New ConfigurableListDetail("peopletest", "People Test List")
        ld.ListInstructions = "Manage your people details from here"
        ld.DetailInstructions = "Use of fields should be self evident"

        Dim tr As TextBox

        tr = New TextBox()
        tr.Size = New Size(250, 20)
        tr.MaxLength = 250

        ld.Fields.Add(New ConfigurableListField("Full name", tr, ListsDetailFieldOptionality.Required, "ItemValue", FieldDbDataType.IsColumnData))

        Dim cb As New ComboBox
        With cb
            .DropDownStyle = ComboBoxStyle.DropDownList
            .Size = New Size(150, 20)
            .Items.Add("")
            .Items.Add("Male")
            .Items.Add("Female")
        End With
        ld.Fields.Add(New ConfigurableListField("Sex", cb, ListsDetailFieldOptionality.Required, "Sex", FieldDbDataType.IsXmlData))


        tr = New TextBox
        tr.Size = New Size(250, 20)
        tr.MaxLength = 250

        ld.Fields.Add(New ConfigurableListField("Address Line 1", tr, ListsDetailFieldOptionality.Required, "Address/Line1", FieldDbDataType.IsXmlData))

        tr = New TextBox
        tr.Size = New Size(250, 20)
        tr.MaxLength = 250

        ld.Fields.Add(New ConfigurableListField("Address Line 2", tr, ListsDetailFieldOptionality.Optional, "Address/Line2", FieldDbDataType.IsXmlData))

        tr = New TextBox
        tr.Size = New Size(250, 20)
        tr.MaxLength = 250

        ld.Fields.Add(New ConfigurableListField("Address Line 3", tr, ListsDetailFieldOptionality.Optional, "Address/Line3", FieldDbDataType.IsXmlData))

        tr = New TextBox
        tr.Size = New Size(150, 20)
        tr.MaxLength = 10

        ld.Fields.Add(New ConfigurableListField("Postcode", tr, ListsDetailFieldOptionality.Required, "Address/Postcode", FieldDbDataType.IsXmlData))


        ld.Fields.Item(0).ScreenControl.Focus()

        Return ld


    End Function

    ''' <summary>
    ''' NPW products status list - used to define available statuses for products closure 
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared Function CreateNPWStatusListDetail() As ConfigurableListDetail

        ' Registered only for support users; it has a single required Status text field and no
        ' status or sequence fields.
        Dim ld As New ConfigurableListDetail("NPWStatus", "NPW products statuses")
        ld.ListInstructions = "Status for product closure"

        Dim tb As New TextBox
        tb.Size = New Size(300, 20)
        tb.MaxLength = 250
        ld.Fields.Add(New ConfigurableListField("Status", tb, ListsDetailFieldOptionality.Required, "ItemValue", FieldDbDataType.IsColumnData))

        ld.Fields.Item(0).ScreenControl.Focus()

        Return ld

    End Function


    ''' <summary>
    ''' Branch code is added first, so Fields(0) and the focus call refer to it, while the branch
    ''' name goes in ItemValue.
    ''' </summary>
    Private Shared Function CreateEstateAgentBranchListDetail() As ConfigurableListDetail

        Dim ld As New ConfigurableListDetail("EstateAgentBranchList", "Estate Agent Branch")
        ld.ListInstructions = "List of branches for estate agents"

        Dim tb As New TextBox
        tb.Size = New Size(300, 20)
        tb.MaxLength = 50
        ld.Fields.Add(New ConfigurableListField("Branch code", tb, ListsDetailFieldOptionality.Required, "BranchCode", FieldDbDataType.IsColumnData))

        Dim tb2 As New TextBox
        tb2.Size = New Size(300, 20)
        tb2.MaxLength = 200
        ld.Fields.Add(New ConfigurableListField("Branch name", tb2, ListsDetailFieldOptionality.Required, "ItemValue", FieldDbDataType.IsColumnData))

        ld.Fields.Item(0).ScreenControl.Focus()

        Return ld

    End Function

    ''' <summary>
    ''' The title is read from the user's CAGI_Label value each time this runs, with 'Passport'
    ''' passed as the second argument, so the caption follows the current setting. The Type entry is
    ''' limited to 20 characters.
    ''' </summary>
    Private Shared Function CreateCAGIDetail() As ConfigurableListDetail

        Dim ld As New ConfigurableListDetail("CAGI", GlobalApp.User.GetValue("CAGI_Label", "Passport"))

        Dim tb As New TextBox
        tb.Size = New Size(250, 20)
        tb.MaxLength = 20
        ld.Fields.Add(New ConfigurableListField("Type", tb, ListsDetailFieldOptionality.Required, "ItemValue", FieldDbDataType.IsColumnData))

        ld.Fields.Item(0).ScreenControl.Focus()

        Return ld

    End Function

    ''' <summary>
    ''' Index 0 is selected, so new rows default to Active. The strings 'Active' and 'Inactive' are
    ''' what get stored in Status, and the business source code list loads only parents whose status
    ''' is 'Active'.
    ''' </summary>
    Private Shared Function RecordStatusCombobox() As ComboBox

        Dim cb0 As New ComboBox
        With cb0
            .DropDownStyle = ComboBoxStyle.DropDownList
            .Size = New Size(100, 20)
            .Items.Add("Active")
            .Items.Add("Inactive")
            .SelectedIndex = 0
        End With
        Return cb0

    End Function
    ''' <summary>
    ''' Public so that other code can use the same label text the Record Status field is created
    ''' with.
    ''' </summary>
    Public Shared ReadOnly Property RecordStatusScreenLabel() As String
        Get
            Return "Record Status"
        End Get
    End Property
    ''' <summary>
    ''' Each call returns a new field with its own combo, so no two details share a control.
    ''' </summary>
    Private Shared Function RecordStatusListField() As ConfigurableListField
        Return New ConfigurableListField(RecordStatusScreenLabel, RecordStatusCombobox, ListsDetailFieldOptionality.Required, "Status", FieldDbDataType.IsColumnData)
    End Function

    ''' <summary>
    ''' A limit of three characters keeps the entered sequence to at most three digits.
    ''' </summary>
    Private Shared Function DisplaySequenceNumberBox() As NumberBox
        Dim nb0 As New NumberBox
        With nb0
            .Size = New Size(40, 20)
            .MaxLength = 3
        End With
        Return nb0
    End Function
    Public Shared ReadOnly Property DisplaySequenceScreenLabel() As String
        Get
            Return "Display Order"
        End Get
    End Property
    ''' <summary>
    ''' Each call creates a new required field with its own number box, stored in the
    ''' DisplaySequence column.
    ''' </summary>
    Private Shared Function DisplaySequenceListField() As ConfigurableListField
        Return New ConfigurableListField(DisplaySequenceScreenLabel, DisplaySequenceNumberBox, ListsDetailFieldOptionality.Required, "DisplaySequence", FieldDbDataType.IsColumnData)
    End Function

End Class
