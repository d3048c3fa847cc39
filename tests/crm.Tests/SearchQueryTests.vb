Imports System.Reflection
Imports crmDBA

''' <summary>
''' The client and case lists' base queries (the program's resources) with the conditions the
''' client list adds, run on the WS path against the crmWS stand-in.
''' </summary>
<Collection("crmWS")>
Public Class SearchQueryTests

    Private ReadOnly m_Server As CrmWSServer

    Public Sub New(ByVal server As CrmWSServer)
        m_Server = server
    End Sub

    Private Shared Function Query(ByVal name As String) As String
        Dim resources As Type = GetType(crm.GlobalFunctions).Assembly.GetType("crm.My.Resources.Resources")
        Return CStr(resources.GetProperty(name, BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing, Nothing))
    End Function

    ''' <summary>
    ''' The client search: surname, status and prospect conditions on the client, a condition on
    ''' the advisor's name, and the columns the list shows.
    ''' </summary>
    <Fact>
    Public Sub ClientSearchFindsTheClientWithItsAdvisor()
        Dim sd As New SystemData(m_Server.Setting, CrmWSServer.UserName, CrmWSServer.Password)
        Assert.True(sd.db IsNot Nothing, sd.m_lastError)
        Dim user As UserData.UsersRow = Nothing
        Assert.Equal(LoginStatus.OK, New LoginUser(sd, CrmWSServer.UserName, CrmWSServer.Password, user).Status)
        Dim client As New Client(m_Server.Setting, sd.CurrentUserRef)
        client.SystemData = sd
        client.UserDataDS = sd.db
        client.CreateClient("Mr", "John", "Querysmith", "", "", "")
        client.DB.Client(0).Advisor = sd.CurrentUserRef
        client.CreateProduct("Mortgage")
        Assert.True(client.Save(False, "", False), client.m_lastError)

        Dim sql As String = Query("ClientSelectionSQLQuery") & " Where Client.[Surname_1] Like 'Querysm%' and ( Client.status = 'Open' OR Client.status Is Null)  and ( Client.IsProspect = 0 Or Client.IsProspect Is Null)" & _
            " and Users.[User_name] like " & DataAccess.dbS(CrmWSServer.UserName & "%")
        Dim found As DataSet = client.GetSQLData(sql)
        Assert.NotNull(found)
        Assert.Equal(1, found.Tables(0).Rows.Count)
        Assert.Equal(client.ClientRef, found.Tables(0).Rows(0)("ClientRef"))
        Assert.Equal(CrmWSServer.UserName, found.Tables(0).Rows(0)("AdvisorUserName"))

        Dim cases As DataSet = client.GetSQLData(Query("CaseSelectionSQLQuery") & " Where ClientProducts.Type = 'Mortgage' and Client.Surname_1 = 'Querysmith'")
        Assert.NotNull(cases)
        Assert.Equal(1, cases.Tables(0).Rows.Count)
        Assert.Equal(client.ClientRef, cases.Tables(0).Rows(0)("ClientRef"))
    End Sub

End Class
