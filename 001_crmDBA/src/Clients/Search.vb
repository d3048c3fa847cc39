' Builds SQL for client, product, task and pipeline lookups and runs each through
' DataAccess.GetDataSet with the DBSetting given to the constructor. User-supplied values are
' embedded with dbS. The ItemStatus choice decides whether an open-only condition is added. Most
' methods rename table 0 so callers can use it by name; ReassignWork's merge into the typed
' ClientDataSet depends on the name "Client". Where GetDataSet gives Nothing, methods return it
' unchanged without touching tables.
Option Strict On
Imports System.Text

Namespace Clients
Public Class Search
    Private m_dbSetting As DataAccess.DBSetting
    ''' <summary>
    ''' Openonly makes each list add its own open condition; All adds none.
    ''' </summary>
    Enum ItemStatus
        'Note ordering of enum to link to combobox order
        Openonly
        All
    End Enum

    Sub New(ByVal DBSetting As DataAccess.DBSetting)
        m_dbSetting = DBSetting
    End Sub

    ''' <summary>
    ''' Returns one row per distinct Provider in ClientProducts, with its product count, ordered by
    ''' provider, in a table named "Providers".
    ''' </summary>
    Function GetCountOfUniqueProviderNames() As DataSet
        Dim qy As String = "SELECT Provider as [ProviderName], " & _
                      " COUNT(*) as [NumberOfProviders]" & _
                      " FROM ClientProducts" & _
                      " GROUP BY provider" & _
                      " ORDER BY provider "

        Dim sErr As String = ""
        Dim ds As DataSet = DataAccess.GetDataSet(qy, m_dbSetting, sErr)
        If Not ds Is Nothing Then
            ds.Tables(0).TableName = "Providers"
        End If
        Return ds
    End Function

    ''' <summary>
    ''' The inner join keeps only locks whose LockedBy matches a user, and the WHERE drops empty
    ''' LockedBy values. Each row pairs a product with the locking user's name and lock time.
    ''' </summary>
    Function GetLockedProductList() As DataSet
        Dim qy As String = "SELECT ClientProducts.ID, Users.User_Name, ClientProducts.LockDateTime, ClientProducts.Provider, ClientProducts.Holder" & _
                        " FROM ClientProducts " & _
                        " INNER JOIN Users ON ClientProducts.LockedBy = Users.UserRef" & _
                        " WHERE ((ClientProducts.LockedBy)<>'');"

        Dim sErr As String = ""
        Dim ds As DataSet = DataAccess.GetDataSet(qy, m_dbSetting, sErr)
        If Not ds Is Nothing Then
            ds.Tables(0).TableName = "LockedProducts"
        End If
        Return ds
    End Function

    ''' <summary>
    ''' A client matches if the user is its Advisor, Admin1Ref or Admin2Ref. The trailing space in
    ''' the base text lets the Openonly clause be appended directly.
    ''' </summary>
    Function GetClientList(ByVal status As ItemStatus, ByVal FromUserRef As String) As DataSet
        Dim qy As String = "SELECT [ClientRef],[Salutation],[Title_1],[FirstName_1],[Surname_1] FROM [Client] WHERE (Advisor=" & dbS(FromUserRef) & " OR Admin1Ref=" & dbS(FromUserRef) & " OR Admin2Ref=" & dbS(FromUserRef) & ") "
        If status = ItemStatus.Openonly Then
            qy &= "AND Client.Status='Open'"
        End If

        Dim sErr As String = ""
        Dim ds As DataSet = DataAccess.GetDataSet(qy, m_dbSetting, sErr)
        If Not ds Is Nothing Then
            ds.Tables(0).TableName = "Client"

            'Prepare to add a "Name" column to table
            Dim column As New DataColumn("FullName", GetType(String))
            ' FullName exists only in the returned table, not in the database.
            ds.Tables(0).Columns.Add(column)

            'Afterwards, set each column to your preferred value
            Dim sbFullName As StringBuilder
            ' Joins title, first name and surname with spaces. Title "Mr" with first name "John"
            ' and no surname gives "Mr John " before the trailing space is cut, leaving "Mr John".
            For Each r As DataRow In ds.Tables(0).Rows
                sbFullName = New StringBuilder
                If Not r.IsNull("Title_1") Then
                    sbFullName.Append(r.Item("Title_1")).Append(" ")
                End If
                If Not r.IsNull("FirstName_1") Then
                    sbFullName.Append(r.Item("FirstName_1")).Append(" ")
                End If
                If Not r.IsNull("Surname_1") Then
                    sbFullName.Append(r.Item("Surname_1"))
                Else
                    ' The guard covers rows where all three parts are null and the builder is
                    ' empty.
                    If sbFullName.Length > 0 Then
                        sbFullName.Remove(sbFullName.Length - 1, 1)
                    End If
                End If
                r.Item(column) = sbFullName.ToString
            Next
        End If
        Return ds
    End Function

    Function GetProductList(ByVal status As ItemStatus, ByVal FromUserRef As String) As DataSet
        ' Openonly keeps new-business products that are not yet complete. This is the same test
        ' ProccessProducts applies in ReassignWork.
        Dim qy As String = "SELECT ClientRef,Holder,ID FROM ClientProducts WHERE (Advisor=" & dbS(FromUserRef) & " OR Advisor2=" & dbS(FromUserRef) & ") "
        If status = ItemStatus.Openonly Then
            qy = qy & "AND NewBusiness<>0 AND NewBusinessComplete Is Null "
        End If

        Dim sErr As String = ""
        Dim ds As DataSet = DataAccess.GetDataSet(qy, m_dbSetting, sErr)
        If Not ds Is Nothing Then
            ds.Tables(0).TableName = "ClientProducts"
        End If
        Return ds
    End Function
    ''' <summary>
    ''' Unlike the other lists, the table is not renamed. ReassignWork reads it by index 0.
    ''' </summary>
    Function GetTaskList(ByVal status As ItemStatus, ByVal UserRef As String) As DataSet
        Dim qy As String = "SELECT ClientRef, ProductID, TaskID, Description FROM ClientTasks WHERE (UserRef=" & dbS(UserRef) & ") "
        If status = ItemStatus.Openonly Then
            qy = qy & "AND (Status = 'Outstanding')"
        End If

        Dim sErr As String = ""
        Return DataAccess.GetDataSet(qy, m_dbSetting, sErr)
    End Function

    ''' <summary>
    ''' Lists open new-business products for a user: by product Advisor when UserIsAdvisor is True,
    ''' otherwise by either admin role on the owning client. The LEFT JOIN keeps products without
    ''' mortgage details, leaving their offered and exchange dates null.
    ''' </summary>
    Function GetProductSummary(ByVal UserRef As String, ByVal UserIsAdvisor As Boolean) As DataSet
        Dim qy As String = "SELECT ClientProducts.Advisor, ClientProducts.Type, ClientProducts.Application_Date," & _
                " MortgageDetails.Offered_Date, MortgageDetails.Exchange_Date, ClientProducts.Status" & _
                " FROM Client INNER JOIN (ClientProducts LEFT JOIN MortgageDetails ON (ClientProducts.ID = MortgageDetails.ID) AND" & _
                " (ClientProducts.ClientRef = MortgageDetails.ClientRef)) ON Client.ClientRef = ClientProducts.ClientRef" & _
                " WHERE (((ClientProducts.NewBusinessComplete) Is Null) And ((ClientProducts.NewBusiness) <> 0))"
        If UserIsAdvisor = True Then
            qy = qy & " AND ClientProducts.Advisor=" & dbS(UserRef)
        Else
            qy = qy & " AND (Client.Admin1Ref=" & dbS(UserRef) & " OR Client.Admin2Ref=" & dbS(UserRef) & ")"
        End If

        Dim sErr As String = ""
        Return DataAccess.GetDataSet(qy, m_dbSetting, sErr)
    End Function

    ''' <summary>
    ''' creates a dataset containing all the open products
    ''' </summary>
    ''' <param name="Username">Default = All</param>
    ''' <param name="Branch">Default = All</param>
    ''' <param name="ProductType">Default = ""</param>
    ''' <param name="Status">Default = ""</param>
    ''' <param name="FlagStatus">Default = ""</param>
    ''' <param name="UserIsAdvisor">Default = False</param>
    ''' <param name="AppsOnly">Default = False</param>
    Function GetPipelineProducts(Optional ByVal Username As String = "All",
                                 Optional ByVal Branch As String = "All",
                                 Optional ByVal ProductType As String = "",
                                 Optional ByVal Status As String = "",
                                 Optional ByVal FlagStatus As String = "",
                                 Optional ByVal UserIsAdvisor As Boolean = False,
                                 Optional ByVal AppsOnly As Boolean = False,
                                 Optional ByVal introducer As String = "All") As DataSet

        Dim sql As New Text.StringBuilder

        With sql
            ' The base query comes from a stored resource chosen for Access or SQL Server. Every
            ' filter below is appended as " and …", so that text must already end inside a WHERE
            ' clause.
            If m_dbSetting.isAccessDb Then
                .Append(My.Resources.PipelineProductsAccessQuery)
            Else
                .Append(My.Resources.PipelineProductsSQLQuery)
            End If

            'get the options and add them to the query
            If Username <> "All" And Username <> "" Then
                ' "All" or an empty value leaves the user name unfiltered, and the same rule holds
                ' for Branch, ProductType and introducer.
                .Append(" and Users.[user_name] = " & dbS(Username))
            End If
            If Branch <> "All" And Branch <> "" Then
                ' LIKE matches patterns the caller puts in Branch; without wildcards it acts as
                ' equality.
                .Append(" and Users.Branch like " & dbS(Branch))
            End If
            If ProductType <> "All" And ProductType <> "" Then
                .Append(" and ClientProducts.[Type] = " & dbS(ProductType))
            End If
            ' Only an empty Status skips this filter, so "All" here would be compared literally.
            If Status <> "" Then
                .Append(" and ClientProducts.[Status] = " & dbS(Status))
            End If
            ' Only "All" skips this filter. The default empty value still adds an equality test on
            ' FlagStatus.
            If FlagStatus <> "All" Then
                .Append(" and ClientProducts.[FlagStatus] = " & dbS(FlagStatus))
            End If
            If AppsOnly = True Then
                .Append(" and ClientProducts.[Application_Date] is not null")
            End If
            If introducer <> "All" And introducer <> "" Then
                .Append(" and Contacts.Contact_Name = " & dbS(introducer))
            End If
        End With

        Dim sErr As String = ""
        Dim ds As DataSet = DataAccess.GetDataSet(sql.ToString, m_dbSetting, sErr)

        If Not ds Is Nothing Then
            ds.Tables(0).TableName = "Pipeline"
        End If

        Return ds

    End Function

    ''' <summary>
    ''' creates a dataset containing all the open sales
    ''' </summary>
    ''' <param name="Username">Default = All</param>
    ''' <param name="Branch">Default = All</param>
    ''' <param name="UserIsAdvisor">Default = False</param>
    ''' <param name="createdMonthsBefore">Default = "All: from today in months</param>
    Function GetPipelineSales(Optional ByVal Username As String = "All",
                                 Optional ByVal Branch As String = "All",
                                 Optional ByVal UserIsAdvisor As Boolean = False,
                                 Optional ByVal CreatedMonthsBefore As String = "") As DataSet

        ' IIf returns Object, so ToString is needed to get a String under Option Strict.
        Dim s As String = IIf(m_dbSetting.isAccessDb, My.Resources.PipelineSalesAccessQuery, My.Resources.PipelineSalesSQLQuery).ToString


        If Username <> "All" And Username <> "" Then
            s &= " and Users.[user_name] = " & dbS(Username)
        End If

        If Branch <> "All" And Branch <> "" Then
            s &= " and Users.Branch like " & dbS(Branch)
        End If

        ' Text that does not parse as an integer is ignored. "6" keeps sales created at least six
        ' months ago, using DateAdd in the syntax of the target database.
        If CreatedMonthsBefore.Equals(String.Empty) = False Then
            Dim months As Integer
            If Integer.TryParse(CreatedMonthsBefore, months) Then
                If m_dbSetting.isAccessDb Then
                    s &= " And SalesInfo.Created_date <= DateAdd('m',-" & months.ToString & ",Now())"
                Else
                    s &= " And SalesInfo.Created_date <= DateAdd(mm,-" & months.ToString & ",Getdate())"
                End If
            End If

        End If

        Dim sErr As String = ""
        Dim ds As DataSet = DataAccess.GetDataSet(s, m_dbSetting, sErr)

        If Not ds Is Nothing Then
            ds.Tables(0).TableName = "Pipeline"
        End If

        Return ds

    End Function

    ''' <summary>
    ''' Uses the same three-role match as GetClientList, with no status filter.
    ''' </summary>
    Function GetClientEmailAdresses(ByVal FromUserRef As String) As DataSet
        Dim qy As String = "SELECT Client.ClientRef,Email_1,Email_2 FROM Client WHERE (Advisor=" & dbS(FromUserRef) & " OR Admin1Ref=" & dbS(FromUserRef) & " OR Admin2Ref=" & dbS(FromUserRef) & ")"
        Dim sErr As String = ""
        Dim ds As DataSet = DataAccess.GetDataSet(qy, m_dbSetting, sErr)
        If Not ds Is Nothing Then
            ds.Tables(0).TableName = "Client"
        End If
        Return ds
    End Function

    ''' <summary>
    ''' Finds clients by exact first name and surname on either person of the record, returning
    ''' ClientRef and Salutation.
    ''' </summary>
    Function GetClientList(ByVal firstName As String, ByVal surname As String, ByVal pobjUser As SystemData, ByVal pobjCurrentUser As UserData.UsersRow) As DataSet
        Dim sql As New StringBuilder

        sql.Append("SELECT Client.ClientRef,Salutation FROM Client WHERE ")
        ' For the Sesame version, when the current user has a Branch, each name match also needs
        ' Advisor to equal that Branch value.
        If pobjUser.UserSettings.GetCDversion = SystemInfo.UserSettings.eCDversion.Sesame Then
            If pobjCurrentUser.Branch = "" Then
                sql.AppendFormat("(FirstName_1={0} AND Surname_1={1})", dbS(firstName), dbS(surname))
                sql.AppendFormat(" OR (FirstName_2={0} AND Surname_2={1})", dbS(firstName), dbS(surname))
            Else
                sql.AppendFormat("(FirstName_1={0} AND Surname_1={1} AND Advisor={2})", dbS(firstName), dbS(surname), dbS(pobjCurrentUser.Branch))
                sql.AppendFormat(" OR (FirstName_2={0} AND Surname_2={1} AND Advisor={2})", dbS(firstName), dbS(surname), dbS(pobjCurrentUser.Branch))
            End If
        Else
            sql.AppendFormat("(FirstName_1={0} AND Surname_1={1})", dbS(firstName), dbS(surname))
            sql.AppendFormat(" OR (FirstName_2={0} AND Surname_2={1})", dbS(firstName), dbS(surname))
        End If

        Dim sErr As String = ""
        Dim ds As DataSet = DataAccess.GetDataSet(sql.ToString, m_dbSetting, sErr)
        If Not ds Is Nothing Then
            ds.Tables(0).TableName = "Client"
        End If
        Return ds
    End Function
End Class
End Namespace
