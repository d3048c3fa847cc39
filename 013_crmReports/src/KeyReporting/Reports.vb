Imports System.IO
Imports System.Data
Imports System.Xml.Serialization
Imports System.Text
Imports System.Xml
Imports crmDBA
Namespace KeyReporting

    <Serializable()> _
    Public Class Report
        Private _SelectedFields As New Fields
        Private _AvaliableFields As New Fields
        Private _Filters As New Filters
        Private _SortTypes As New List(Of SortType)
        Private _Name, _CreatedBy As String
        Private _IsView As Boolean
        Private _SqlString As String
        Private _ViewName As String
        Private _id As Int32
        Private _Type As ReportType
        Private _hasClientRef As Boolean

#Region " Properties "

        ''' <summary>
        ''' A list of Fields filled with ClientRef and the Fields that has been selected for this report
        ''' </summary>
        ''' <value></value>
        ''' <returns>Fields Object with _default set to false</returns>
        Public Property SelectedFields() As Fields
            Get
                Return _SelectedFields
            End Get
            Set(ByVal value As Fields)
                _SelectedFields = value
            End Set
        End Property
        ''' <summary>
        ''' Avaliable Fields are fileds that can be returned 
        ''' </summary>
        ''' <value></value>
        ''' <returns>Field</returns>
        <XmlIgnore()> _
        Public Property AvaliableFields() As Fields
            Get
                Return _AvaliableFields
            End Get
            Set(ByVal value As Fields)
                _AvaliableFields = value
            End Set
        End Property

        ''' <summary>
        ''' fields contains the details of how to filter the data returned from the database.
        ''' </summary>
        ''' <value></value>
        ''' <returns>Filters</returns>
        Public Property Filters() As Filters
            Get
                Return _Filters
            End Get
            Set(ByVal value As Filters)
                _Filters = value
            End Set
        End Property
        ''' <summary>
        ''' Sort types contains any sorting information about the fields selected for that report. 
        ''' </summary>
        ''' <value></value>
        ''' <returns>List(Of SortType)</returns>
        ''' <remarks></remarks>
        Public ReadOnly Property SortTypes() As List(Of SortType)
            Get
                Return _SortTypes
            End Get
        End Property
        ''' <summary>
        ''' If true then this report is just a view form the database of Applicant information
        ''' </summary>
        ''' <value></value>
        ''' <returns>Boolean</returns>
        ''' <remarks></remarks>
        Public ReadOnly Property IsView() As Boolean
            Get
                Return _IsView
            End Get
        End Property

        ''' <summary>
        ''' The name of the report, serialised as an attribute.
        ''' A default name is generated when none has been set.
        ''' </summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        <XmlAttribute()> _
        Public Property Name() As String
            Get
                If _Name = "" Then _Name = "Default Report " & Date.Now.ToString
                Return _Name.Replace("Applicants_", "")
            End Get
            Set(ByVal value As String)
                If (value.Length > 256) Then Throw New Exception("The report name is too long must be less > 256 characters ")
                If value.Length = 0 Then Throw New Exception("A report name is required")
                _Name = value
            End Set
        End Property

        ''' <summary>
        ''' Checks if the properties in report and from the child objects sortype and field have changed since the sql string was generated. 
        ''' </summary>
        ''' <value></value>
        ''' <returns>Boolean</returns>
        ''' <remarks></remarks>
        '''NoTe shoudl nto be serialised 
        <XmlIgnore()> _
        Public ReadOnly Property IsDirty() As Boolean
            Get
                Return CheckIsDirty()
            End Get

        End Property

        ''' <summary>
        ''' This property is used across a range of class to see how the Sql string looks.
        ''' This property will present the sqlstring based on the criteria set and not just return the value of a private property
        ''' </summary>
        ''' <value></value>
        ''' <returns>String</returns>
        ''' <remarks></remarks>
        ''' Note should not be serialised
        <XmlIgnore()> _
        Public Property SqlString() As String
            Get
                If IsDirty Then _SqlString = GetSqlString(Me)
                Return _SqlString
            End Get
            Set(ByVal value As String)
                _SqlString = value
            End Set
        End Property
        ''' <summary>
        ''' The reports are currently built up of views and the databses has sql in place to fill these views.
        ''' Reports are actually Sql views with the same table names as those in applicant and client table 
        ''' </summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        ''' <remarks></remarks>
        <XmlAttribute()> _
        Public Property ViewName() As String
            Get
                Return _ViewName
            End Get
            Set(ByVal value As String)
                _ViewName = value
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Type() As ReportType
            Get
                Return _Type
            End Get
            Set(ByVal value As ReportType)

                _Type = value
            End Set
        End Property

#End Region

#Region " Constructors "
        '''<summary> Default Constructor:
        '''Only here to allow for Deserialisation. The 
        '''Logic contained in the xml gets mapped to this class 
        '''normaly not used as a standard report.
        '''</summary>
        Sub New()
            _IsView = False
        End Sub


        '''<summary> Constructor: This is used to create a default report based on a view 
        '''The view name will be stripped of the vwReports_ prefix and used as the name
        '''Throws an exception if an invalid report name is entered or not name is entered
        '''</summary>
        Public Sub New(ByVal Viewname As String)
            _AvaliableFields.Add(Field.GetFields(Viewname).ToArray)
            removeUnwantedItemsFromAvaliableFieldsList()
            Field.SortAlphabetically(_AvaliableFields.GetFields)
            _ViewName = Viewname
            _Name = Viewname.Substring(10)
            _Name = _Name.Replace("Applicants_", "")
            _IsView = True
        End Sub

#End Region

#Region " Methods "

        Private Sub removeUnwantedItemsFromAvaliableFieldsList()
            'need to remove the hidden uname and branch fields.
            'only on normal users
            'as these are hidden dremoving these makes the report look a lot safer.
            Dim fieldsToRemove As New List(Of Field)
            If HasHiddenFields("hidden UserName") Or HasHiddenFields("hidden Branch") Then
                _AvaliableFields.GetFields.Reverse()
                For Each f As Field In _AvaliableFields.GetFields
                    If f.Name = "hidden Branch" Or f.Name = "hidden UserName" Then
                        'hide these fields
                        fieldsToRemove.Add(f)
                        If fieldsToRemove.Count = 2 Then Exit For

                    End If
                Next
                _AvaliableFields.GetFields.Reverse()
            End If
            For Each f As Field In _AvaliableFields.GetFields
                If f.Name.Trim.EndsWith("ClientRef") Or f.Name.StartsWith("ClientRef") Then
                    fieldsToRemove.Add(f)
                    _hasClientRef = True
                End If
            Next

            'remove the hidden fields.
            For Each i As Field In fieldsToRemove
                _AvaliableFields.Remove(i)
            Next

        End Sub
        ''' <summary>
        ''' Works out what group the report belongs to
        ''' </summary>
        '''<returns> The report group (Client,Applicant,Other)</returns>
        Public Function [Group]() As EReportGroup

            If _ViewName.StartsWith("vwReports_Applicants") Then Return EReportGroup.Applicant
            If IsClientBasedReport() Then Return EReportGroup.Client
            Return EReportGroup.Other

        End Function

        ''' <summary>
        ''' Move the report into the file destinations report set 
        ''' </summary>
        ''' <param name="DestinatioType"></param>
        Public Sub Move(ByVal DestinatioType As ReportType)
            If Not HasValidName(DestinatioType) Then Exit Sub
            Type = DestinatioType
            UpdateExistingReportInDb()
        End Sub

        ''' <summary>
        ''' Saves the report to the database with the type 
        ''' </summary>
        ''' <param name="Type"></param>
        ''' <remarks></remarks>
        Public Sub Save(ByVal Type As ReportType)

            If IsView Then

                Me.Type = Type

                'create 
                If Not HasValidName(Type) Then Exit Sub
                SaveAsNewReportToDb()
                'name will not have been updated so..
                Name = ViewName.Replace("vwReports_", "")
                SelectedFields.Clear()
                SortTypes.Clear()
                _Filters.Clear()
            Else
                'if type is the same then simply update.
                If Me.Type = Type Then
                    UpdateExistingReportInDb()
                Else
                    'save as.
                    SaveCopyOf(Type)
                End If
            End If




        End Sub

        ''' <summary>
        ''' Save this report as a new report of the specified type
        ''' </summary>
        ''' <param name="destinationType">The report type of the copy that gets saved</param>
        Public Sub SaveCopyOf(ByVal destinationType As ReportType)
            If Not HasValidName(destinationType) Then Exit Sub
            Type = destinationType
            SaveAsNewReportToDb()
        End Sub


        ''' <summary>
        ''' Tests if this report name is already used in the database which help to ensure users cannot save over a good report
        ''' </summary>
        ''' <param name="value">The name to test</param>
        ''' <param name="type">The test type of report we are to test against may be the same as the name</param>
        ''' <returns>True if the report name already exists as a name value of this type</returns>
        Public Shared Function DoesNameAlreadyExist(ByVal value As String, ByVal type As ReportType) As Boolean
            'if matches then return true 
            If type = ReportType.General Then
                For Each rpt As Report In Reports.GetInstance.GetSavedGeneralReports
                    If String.Compare(value, rpt.Name, True) = 0 Then Return True
                Next
            Else
                For Each rpt As Report In Reports.GetInstance.GetSavedMarketingReports
                    If String.Compare(value, rpt.Name, True) = 0 Then Return True
                Next
            End If
            Return False
        End Function

        Public Sub AddSortOrder(ByRef field As Field, ByVal sortorder As ESortOrder)
            If field.Type = EType.Image Or field.Type = EType.Text Then Exit Sub
            Dim newSortType As New SortType
            newSortType.Field = field.Name
            newSortType.SortOrder = sortorder
            For Each sor As SortType In _SortTypes

                If sor.Field = field.Name Then
                    'this needs to be replaces..
                    _SortTypes.Remove(sor)
                    Exit For

                End If

            Next

            _SortTypes.Add(newSortType)
        End Sub

        Public Shared Function LoadRpt(ByRef ReportXml As String, ByVal id As Int32, ByVal type As ReportType) As Report
            If ReportXml Is Nothing Then Return Nothing
            Dim isValid As Boolean = True
            Dim hasMissingItems As Boolean = False
            'must cater for both ReportXml's which a crypted and base64 converted and those which are not.
            ReportXml = FromBase64(ReportXml)

            Dim XMLSRZ As New XmlSerializer(GetType(Report))
            Dim readerSettings As New XmlReaderSettings
            readerSettings.DtdProcessing = DtdProcessing.Prohibit
            readerSettings.XmlResolver = Nothing
            Dim rpt As Report = DirectCast(XMLSRZ.Deserialize(XmlReader.Create(New StringReader(ReportXml), readerSettings)), Report)
            rpt.Type = type
            Dim sb As New StringBuilder

            sb.Append("errors in report ").Append(rpt.Name).AppendLine()


            'Here we have a report which may have some references to serialised items that are no longer around
            'remove fields that are no longer around then add fields that have been added since the last save
            'Fields
            Dim validFields As New List(Of Field)
            Dim avaliable As List(Of Field) = Field.GetFields(rpt._ViewName)
            For Each f As Field In rpt.SelectedFields.GetFields
                'var to track what is what 
                isValid = False
                For Each af As Field In avaliable
                    If f.Name = af.Name Then
                        validFields.Add(af)
                        isValid = True
                        Exit For
                    End If
                Next
                If Not isValid Then
                    sb.Append("The field ").Append(f.Name).Append(" is no longer avaliable").AppendLine()
                    hasMissingItems = True
                End If


            Next
            Dim validFilters As New List(Of Filter)
            For Each fil As Filter In rpt.Filters.GetFilters
                'var to track what is what 
                isValid = False
                For Each af As Field In avaliable
                    'compare the names and add
                    If fil.FieldName = af.Name Then
                        validFilters.Add(fil)
                        isValid = True
                        Exit For
                    End If
                Next

                If Not isValid Then
                    sb.Append("The filter ").Append(fil.DisplayString).Append(" is no longer valid as the field is no longer avaliable ").AppendLine()
                    hasMissingItems = True
                End If

            Next
            'Sort types - not fussed if missing.

            If hasMissingItems Then
                sb.AppendLine()
                sb.Append("These fields/filters have not been added")
                MsgBox(sb.ToString, MsgBoxStyle.Exclamation, "Reports missing fields and filters")
            End If
            rpt.Filters.Clear()
            rpt.Filters.Add(validFilters.ToArray)

            rpt.SelectedFields.Clear()
            rpt.SelectedFields.Add(validFields.ToArray)
            rpt.AvaliableFields.Add(avaliable.ToArray)
            rpt._IsView = False
            rpt.removeUnwantedItemsFromAvaliableFieldsList()
            Field.SortAlphabetically(rpt.AvaliableFields.GetFields)
            rpt._id = id
            Return rpt
        End Function

        Public Shared Sub Delete(ByRef report As Report)
            Reports.DbSetting.ExecSQL(String.Format("DELETE FROM AdHockReports WHERE id  = {0}", report._id))
        End Sub


        Public Sub GetResults(ByVal filename As String)


            Dim err As String = ""
            Dim ds As DataSet = Reports.DbSetting.GetSQLData(SqlString, err)

            Dim Fields As List(Of Field)


            Dim sb As New StringBuilder




            Dim NoResultsReturned As Boolean


            Fields = MakeFields
            sb.Append(MakeHeader(Fields))
            NoResultsReturned = False
            If ds Is Nothing Then
                NoResultsReturned = True
                MessageBox.Show("An error has occured - " & err, "Reports", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else

                sb.Append(MakeData(ds, Fields, NoResultsReturned))
                If Not NoResultsReturned Then

                    writeResultsFile(sb.ToString, filename)

                    Process.Start(filename)


                Else
                    MessageBox.Show("No results found", "Reports", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End Sub

        Public Shared Function Serialize(ByVal report As Report) As String
            Dim XMLSRZ As New XmlSerializer(GetType(Report))
            Dim mstr As New MemoryStream
            Dim swr As New StreamWriter(mstr)
            XMLSRZ.Serialize(swr, report)
            swr.Close()

            Return ToBase64(System.Text.Encoding.UTF8.GetString(mstr.ToArray))

        End Function


        Public Function IsAvaliableAsMarketingReport() As Boolean
            Return Group() = EReportGroup.Applicant
        End Function

#End Region

#Region " Private Functions "
        Private Function HasValidName(ByVal type As ReportType) As Boolean

            If DoesNameAlreadyExist(Me.Name, type) Then
                Dim sf As New DialogGetString(type)
                Dim res As DialogResult = sf.ShowDialog
                If res = Windows.Forms.DialogResult.OK Then
                    Name = sf.TextBoxValue.Text
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        End Function

        ''' <summary>
        ''' This will test if the  report is based on clients
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>test the fields if the have clientref then we know that the report is based on clients 
        ''' otherwise the report is to do with applicants.</remarks>
        Private Function IsClientBasedReport() As Boolean
            If _hasClientRef Then Return True
            For Each f As Field In _AvaliableFields.GetFields
                If f.Name.Trim.EndsWith("ClientRef") Or f.Name.StartsWith("ClientRef") Then
                    Return True
                End If
            Next
            Return False
        End Function

        Private Function MakeFields() As List(Of Field)
            Dim fs As New List(Of Field)
            If _SelectedFields.GetFields.Count = 0 Then
                fs = _AvaliableFields.GetFields
            Else
                fs = _SelectedFields.GetFields
            End If
            Return fs
        End Function

        Private Function MakeHeader(ByRef Fields As List(Of Field)) As String
            Dim sb As New StringBuilder

            For Each f As Field In Fields
                sb.Append(f.Name).Append(",")
            Next

            sb.AppendLine()
            Return sb.ToString

        End Function
        Private Function MakeData(ByRef ds As DataSet, ByRef Fields As List(Of Field), ByRef NoResultsReturned As Boolean) As String
            Dim sb As New StringBuilder
            Dim indx As Int32
            For Each dr As DataRow In ds.Tables(0).Rows
                indx = 0

                For Each f As Field In Fields
                    If IsDBNull(dr(indx)) Then
                        sb.Append(",")
                    Else
                        Select Case f.Type
                            Case EType.Boolean
                                sb.Append(dr(indx).ToString).Append(",")
                            Case EType.Date
                                sb.Append(dr(indx).ToString).Append(",")
                            Case EType.Numeric
                                sb.Append(dr(indx).ToString).Append(",")
                            Case EType.Image, EType.Text, EType.String
                                'remove the commas as this can 
                                sb.Append(dr(indx).ToString.Replace(",", " ").Replace(System.Environment.NewLine, " ")).Append(",")
                        End Select
                    End If
                    indx += 1


                Next
                sb.AppendLine()
            Next
            NoResultsReturned = False
            If indx = 0 Then NoResultsReturned = True
            Return sb.ToString
        End Function
        Private Sub writeResultsFile(ByRef data As String, ByVal filename As String)
            Dim swr As StreamWriter
            swr = File.CreateText(filename)
            swr.Write(data)
            swr.Flush()
            swr.Close()
            swr = Nothing
        End Sub

        Private Function HasHiddenFields(ByVal hiddenMode As String) As Boolean
            For Each f As Field In _AvaliableFields.GetFields
                If f.Name = hiddenMode Then Return True
            Next
            Return False
        End Function

        Private Function CheckIsDirty() As Boolean
            If Filters.IsDirty Then Return True

            For Each sor As SortType In _SortTypes
                If sor.IsDirty Then Return True
            Next
            Return True
        End Function

#End Region

#Region " Shared Functions Private "

        'Converts a Field from the Field Array into crm Sql
        Private Shared Function converFieldToString(ByVal f As Field) As String
            'this functionality should map the i and easy field names to the proper ones in the views. 
            Return QuoteSqlName(f.Name)
        End Function

        Private Shared Function converFiltersToString(ByVal f As Filter) As String

            Return f.Logical_Operator.ToString.Replace("NONE", "") & " " & f.DisplaySQLString
        End Function

        Private Shared Function convertSortTypesToString(ByVal so As SortType) As String
            'this functionality should map the i and easy field names to the proper ones in the views. 
            If so.SortOrder = ESortOrder.Ascending Then
                Return QuoteSqlName(so.Field) & " ASC"
            Else
                Return QuoteSqlName(so.Field) & " DESC"
            End If

        End Function

        'Wraps a column or view name in square brackets, doubling any closing bracket it contains
        Private Shared Function QuoteSqlName(ByVal name As String) As String
            If name Is Nothing Then name = ""
            Return "[" & name.Replace("]", "]]") & "]"
        End Function

        'Doubles single quotes so a value can be placed inside a SQL string literal
        Private Shared Function QuoteSqlValue(ByVal value As String) As String
            If value Is Nothing Then Return value
            Return value.Replace("'", "''")
        End Function


        Private Shared Function GetSQLSelectList(ByRef report As Report) As String
            Dim sql As New StringBuilder
            Dim sarr() As String = Array.ConvertAll(Of Field, String)(report.SelectedFields.GetFields.ToArray, AddressOf converFieldToString)

            With sql
                .Append("SELECT ")
                If sarr.Length = 0 Then sarr = Array.ConvertAll(Of Field, String)(report.AvaliableFields.GetFields.ToArray, AddressOf converFieldToString)
                .Append(String.Join(",", sarr))
                If report.Type = ReportType.Marketing Then
                    If sarr.Length > 0 Then .Append(",")
                    .Append("[ClientRef] as clientRef ")
                End If

                .AppendLine()
                .Append(" FROM ")
                .Append(QuoteSqlName(report.ViewName))
                .AppendLine()
            End With
            Return sql.ToString
        End Function

        Private Shared Function GetSQLWhereList(ByRef report As Report) As String
            Dim sql As New StringBuilder

            Dim sarr() As String = Array.ConvertAll(Of Filter, String)(report.Filters.GetFilters.ToArray, AddressOf converFiltersToString)
            With sql
                If Reports.RestrictToBranchOnly Or Reports.RestrictToUserOnly Or sarr.Length > 0 Then
                    .Append(" WHERE ")
                    .AppendLine()
                End If
                If sarr.Length > 0 Then
                    .Append("(")
                    For Each s As String In sarr
                        .Append(s)
                        .Append(" ")
                    Next
                    .Append(")")
                End If

                If Reports.RestrictToBranchOnly Or Reports.RestrictToUserOnly Then
                    If sarr.Length > 0 Then .Append(" AND ")
                    .Append(" (")
                    If Reports.RestrictToUserOnly Then
                        'only allow viewing of work by this user
                        .Append(" [hidden Username] = '").Append(QuoteSqlValue(Reports.UserName)).Append("' ")
                        If Reports.RestrictToBranchOnly Then
                            .AppendLine()
                            .Append("AND [hidden Branch] = '").Append(QuoteSqlValue(Reports.Branch)).Append("' ")
                        End If

                    Else
                        .Append(" [hidden Branch] = '").Append(QuoteSqlValue(Reports.Branch)).Append("'")
                    End If
                    .Append(" ) ")
                    .AppendLine()
                End If
            End With

            Return sql.ToString

        End Function
        Private Shared Function GetSQLOrderByList(ByRef report As Report) As String
            Dim sql As New StringBuilder

            With sql
                If report.SortTypes.Count > 0 Then
                    .Append(" ORDER BY  ")
                    .AppendLine()
                    Dim sarr() As String = Array.ConvertAll(Of SortType, String)(report.SortTypes.ToArray, AddressOf convertSortTypesToString)
                    .Append(String.Join(",", sarr))
                End If
            End With
            Return sql.ToString
        End Function

        Private Shared Function GetSqlString(ByRef report As Report) As String
            Dim sb As New StringBuilder
            With sb
                .Append(GetSQLSelectList(report))
                .Append(GetSQLWhereList(report))
                .Append(GetSQLOrderByList(report))


            End With
            Return sb.ToString
        End Function
#End Region

#Region " Database Helper Sub procedures "

        Private Sub SaveAsNewReportToDb()
            Dim frmt As String = "INSERT INTO [AdHockReports]([Name],[ReportXml],[Branch],[UserName],[Type]) VALUES ('{0}', '{1}','{2}', '{3}', '{4}'); SELECT idt = @@identity"
            Dim strSql As String = String.Format(frmt, QuoteSqlValue(Name), Serialize(Me), QuoteSqlValue(Reports.Branch), QuoteSqlValue(Reports.UserName), Type.ToString)


            Dim err As String = ""
            Dim ds As DataSet = Reports.DbSetting.GetSQLData(strSql, err)
            If ds Is Nothing Then Throw New Exception("An error has occured - " & err)
            'keep hold of the database id so we can remove it from the database if required.
            _id = Convert.ToInt32(ds.Tables(0).Rows(0)(0))

        End Sub

        Private Sub UpdateExistingReportInDb()
            Dim strsql As New StringBuilder("UPDATE AdHockReports SET ")
            strsql.Append("[Name] = '").Append(QuoteSqlValue(Name)).Append("'")
            strsql.Append(",[Type] = '").Append(Type.ToString).Append("'")
            strsql.Append(",[ReportXml]= '").Append(Serialize(Me)).Append("'")
            strsql.Append("WHERE id ='").Append(_id).Append("'")
            Reports.DbSetting.ExecSQL(strsql.ToString)

        End Sub
#End Region

#Region " Base 64 Conversion into and out of Crypto "
        Private Shared Function ToBase64(ByVal text As String) As String
            Return Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(text))
        End Function

        Private Shared Function FromBase64(ByVal text As String) As String
            Try
                Return System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(text))
            Catch ex As Exception
                'This is usually because the string to be converted was not from Base64.
                Return text
            End Try
        End Function
#End Region

    End Class

    ''' <summary>
    ''' Constains and manages currently avaliable saved reports for the currently loggedin user and thier branch   
    ''' </summary>
    ''' <remarks>This class is a singleton used to handled the loading of the list of avaliable reports in both 
    ''' Repory Builder and Report Runner Applications. The behavious is the same in both versions.</remarks>
    Public Class Reports
#Region " Members "
        Private Shared _Branch As String
        Private Shared _UserName As String
        Private Shared _RestrictToUserOnly As Boolean
        Private Shared _RestrictToBranchOnly As Boolean
        Private _SavedReports As List(Of Report)
        Private _Views As List(Of Report)
        Private _Name As String
        Private Shared singleton As New Reports
#End Region

#Region " Properties "
        ''' <summary>
        ''' Only select reports that ar enot restricted to this user
        ''' </summary>
        ''' <value></value>
        ''' <returns>Boolean </returns>
        Public Shared ReadOnly Property RestrictToUserOnly() As Boolean
            Get
                Return _RestrictToUserOnly
            End Get
        End Property

        Public Shared ReadOnly Property RestrictToBranchOnly() As Boolean
            Get
                Return _RestrictToBranchOnly
            End Get
        End Property

#End Region

#Region " Methods "

        ''' <summary>
        ''' Sets whether the current user is restricted to their own branch and to their own work
        ''' </summary>
        Public Shared Sub SetUserRestrictions(ByVal CanOnlyViewOwnBranch As Boolean, ByVal CanOnlyOwnWork As Boolean)
            _RestrictToUserOnly = CanOnlyOwnWork
            _RestrictToBranchOnly = CanOnlyViewOwnBranch
        End Sub


        ''' <summary>
        ''' Returns the instance of the singleton class that contains the avaliable reports
        ''' </summary>
        ''' <returns>Returns the instance of the singleton </returns>
        ''' <remarks>Also loads the reports if nooto done already</remarks>
        Public Shared Function GetInstance() As Reports
            If singleton._Views Is Nothing Then LoadViews()
            If singleton._SavedReports Is Nothing Then LoadReports()
            Return singleton
        End Function

        ''' <summary>
        ''' Trigger a reload of the saved reports from the database
        ''' </summary>
        Public Shared Sub RefreshSavedReports()
            LoadReports()
        End Sub

        Private Shared Function GetReportTypeFromString(ByVal value As String) As ReportType
            Select Case value
                Case ReportType.General.ToString : Return ReportType.General
                Case ReportType.Marketing.ToString : Return ReportType.Marketing
                Case Else
                    Return ReportType.General

            End Select

        End Function

        ''' <summary>
        ''' Set and get the current branh
        ''' </summary>
        ''' <remarks>The branch is set from the user information once the application has been
        ''' successfulloggedin. It is used in reports to restric the views that only have data from the given branch</remarks>
        ''' <value></value>
        ''' <returns></returns>
        Public Shared Property Branch() As String
            Get
                Return _Branch
            End Get
            Set(ByVal value As String)
                _Branch = value
            End Set
        End Property

        ''' <summary>
        ''' Sets and gets the current logon user
        ''' </summary>
        ''' <remarks>The UserName is set from the user information once the application has been
        ''' successfulloggedin. It is used in reports to restric the views that only have data from the given user</remarks>
        Public Shared Property UserName() As String
            Get
                Return _UserName
            End Get
            Set(ByVal value As String)
                _UserName = value
            End Set
        End Property

        Public Shared ReadOnly Property DbSetting() As crmDBA.Client
            Get
                Return KeyReporting.Settings.DbSetting
            End Get
        End Property

        Public Shared Function IsMarketingReport(ByVal report As Report) As Boolean
            Return report.Type = ReportType.Marketing
        End Function

        Public Shared Function IsGeneralReport(ByVal report As Report) As Boolean
            Return report.Type = ReportType.General
        End Function

        Public Shared Function IsApplicantBasedView(ByVal report As Report) As Boolean
            Return report.Group = EReportGroup.Applicant
        End Function

        Public Shared Function IsClientBasedView(ByVal report As Report) As Boolean
            Return report.Group = EReportGroup.Client
        End Function

        Public Shared Function IsOtherView(ByVal report As Report) As Boolean
            Return report.Group = EReportGroup.Other
        End Function

#End Region

#Region " Properties "
        Public ReadOnly Property GetSavedGeneralReports() As List(Of Report)
            Get
                If singleton._SavedReports Is Nothing Then LoadReports()
                Return singleton._SavedReports.FindAll(AddressOf IsGeneralReport)
            End Get
        End Property

        Public ReadOnly Property GetSavedMarketingReports() As List(Of Report)
            Get
                If singleton._SavedReports Is Nothing Then LoadReports()
                Return singleton._SavedReports.FindAll(AddressOf IsMarketingReport)
            End Get
        End Property

        ''' <summary>
        ''' Gets a list of views that are based on applicants
        ''' </summary>
        ''' <param name="group">Indicate the type of report views to be returned</param>
        ''' <value></value>
        ''' <returns>List(of reports)</returns>
        Default Public ReadOnly Property GetViews(ByVal group As EReportGroup) As List(Of Report)
            Get
                If singleton._Views Is Nothing Then LoadViews()

                Select Case group
                    Case EReportGroup.Applicant
                        Return singleton._Views.FindAll(AddressOf IsApplicantBasedView)
                    Case EReportGroup.Client
                        Return singleton._Views.FindAll(AddressOf IsClientBasedView)
                    Case EReportGroup.Other
                        Return singleton._Views.FindAll(AddressOf IsOtherView)
                End Select
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property GetApplicantBasedViews() As List(Of Report)

            Get
                If singleton._Views Is Nothing Then LoadViews()
                Return singleton._Views.FindAll(AddressOf IsApplicantBasedView)
            End Get
        End Property


        Public Property Name() As String
            Get
                If _Name = "" Then _Name = "Report List " & Date.Now.ToString
                Return _Name
            End Get
            Set(ByVal value As String)
                If value.Length > 256 Then Throw New Exception("Name Value is too long")
                If value.Length = 0 Then Throw New Exception("Name Value is required")
                _Name = value
            End Set
        End Property
#End Region

#Region " Private Methods "
        Private Sub New()

        End Sub


        ''' <summary>
        ''' Loads the avaliable views from applicant default Vw Table 
        ''' </summary>
        ''' <remarks>These views are based on the default table vwApplicant
        ''' and are build on the fly as required</remarks>
        Private Shared Sub LoadViews()
            LoadViews("SELECT DISTINCT INFORMATION_SCHEMA.TABLES.TABLE_NAME FROM INFORMATION_SCHEMA.TABLES WHERE INFORMATION_SCHEMA.TABLES.TABLE_NAME LIKE 'vwReports_%'")
        End Sub

        ''' <summary>
        ''' The Views are got by community when the list of view names are returned from the database.
        ''' The view name is passed into a report contstructor the Constructor creates a new Report with the 
        ''' </summary>
        ''' <param name="Sql">The Sql to use in getting the Views for the Database</param>
        Private Shared Sub LoadViews(ByVal Sql As String)

            Dim ds As DataSet = DbSetting.GetSQLData(Sql, "")
            Dim reps As New List(Of Report)

            For Each dr As DataRow In ds.Tables(0).Rows
                'add elemenets toi the views array
                reps.Add(New Report(dr(0).ToString))
            Next

            singleton._Views = reps
        End Sub
        Private Shared Sub LoadReports()
            LoadReports("SELECT id,ReportXml ,branch,Username,Type FROM AdHockReports ")
        End Sub
        Private Shared Sub LoadReports(ByVal Sql As String)

            Dim ds As DataSet = DbSetting.GetSQLData(Sql, "")
            Dim reps As New List(Of Report)
            Dim reType As ReportType
            For Each dr As DataRow In ds.Tables(0).Rows
                'add elemenets 
                'Select USername ,Branch and Report type  from the database then check the values using the functions above.
                'only add if criteria pass
                If RestrictToBranchOnly AndAlso Not dr(2).ToString = Branch Then Continue For
                If RestrictToUserOnly AndAlso Not dr(3).ToString = UserName Then Continue For

                reType = GetReportTypeFromString(dr(4).ToString)

                reps.Add(Report.LoadRpt(dr(1).ToString, CInt(dr(0)), reType))
            Next
            singleton._SavedReports = reps

        End Sub

#End Region

    End Class
End Namespace
