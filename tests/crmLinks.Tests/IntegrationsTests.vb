Imports GalnoRix.Intergration

''' <summary>
''' Integrations: the request an outside quoting integration gets, built from a crmDBA client.
''' </summary>
Public Class IntegrationsTests

    ''' <summary>
    ''' Gives the columns that take no null their type's empty value, as a saved record has.
    ''' </summary>
    Private Shared Sub FillRequired(ByVal row As DataRow)
        For Each column As DataColumn In row.Table.Columns
            If Not column.AllowDBNull AndAlso row.IsNull(column) Then
                ' A String column gets an empty string because Activator.CreateInstance cannot
                ' build a String, which has no parameterless constructor; a value type gets its
                ' default, such as 0 or False. Without this, adding the row would fail on a column
                ' that allows no null.
                row(column) = If(column.DataType Is GetType(String), CObj(""), Activator.CreateInstance(column.DataType))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds a joint client. Applicant one's fields end in _1 and applicant two's in _2, and a
    ''' Client2 row with the same ClientRef, C1, carries extra income figures.
    ''' </summary>
    Private Shared Function JointClient() As crmDBA.Client
        Dim client As New crmDBA.Client(New crmDBA.DataAccess.DBSetting, "U1", "")
        Dim row As crmDBA.ClientDataSet.ClientRow = client.DB.Client.NewClientRow
        ' Runs before the named fields are set, so the values assigned below overwrite these
        ' defaults.
        FillRequired(row)
        row.ClientRef = "C1"
        row.Title_1 = "Mr" : row.FirstName_1 = "John" : row.Surname_1 = "Smith" : row.Sex_1 = "Male"
        row.DOB_1 = New Date(1970, 5, 6) : row.Smoker_1 = "Yes" : row.Basic_Income_1 = 30000
        row.PresentAddress_Line1_1 = "1 High Street" : row.PresentAddress_PostCode_1 = "AB1 2CD"
        row.Title_2 = "Mrs" : row.FirstName_2 = "Jane" : row.Surname_2 = "Smith" : row.Sex_2 = "Female"
        row.Smoker_2 = "No" : row.Basic_Income_2 = 20000
        client.DB.Client.AddClientRow(row)
        Dim row2 As crmDBA.ClientDataSet.Client2Row = client.DB.Client2.NewClient2Row
        FillRequired(row2)
        row2.ClientRef = "C1"
        ' This 5000 is added to applicant one's salary only. The first applicant is expected to
        ' get 30000 + 5000 = 35000.
        row2.seYearLastNet = 5000
        client.DB.Client2.AddClient2Row(row2)
        Return client
    End Function

    <Fact>
    Public Sub CreateClients_Both_SendsBothApplicantsFromTheClientRecord()
        ' JointClient is called anew here, so each test works on its own fresh client record.
        Dim info As ClientInformation = crmLinks.Integrations.CreateClients(JointClient, eClientInfoHolderInfo.Both)

        Assert.Equal(2, info.Clients.Count)
        Dim first As GalnoRix.Intergration.Client = info.Clients(0)
        Assert.Equal("John", first.Forenames)
        Assert.Equal(New Date(1970, 5, 6), first.Date_of_birth)
        ' Smoker_1 "Yes" becomes True, and Smoker_2 "No" below becomes False.
        Assert.True(first.IsSmoker)
        ' 35000 is Basic_Income_1 (30000) plus seYearLastNet (5000) from the Client2 row. The
        ' second applicant gets only Basic_Income_2, which is 20000.
        Assert.Equal(35000, CInt(first.Salary))
        Assert.Equal("AB1 2CD", first.CurrentAddress.PostCode)
        Assert.Equal("Jane", info.Clients(1).Forenames)
        Assert.False(info.Clients(1).IsSmoker)
        Assert.Equal(20000, CInt(info.Clients(1).Salary))
    End Sub

    <Fact>
    Public Sub CreateClients_UnknownHolder_SendsNoApplicant()
        ' The record holds two applicants, but an Unknown holder yields an empty Clients list
        ' rather than an error.
        Dim info As ClientInformation = crmLinks.Integrations.CreateClients(JointClient, eClientInfoHolderInfo.Unknown)

        Assert.Equal(0, info.Clients.Count)
    End Sub

End Class

''' <summary>
''' The fact find's "Mortgage Sourcing" button: MortgageSourcingIntegration picks the installed
''' sourcing application.
''' </summary>
Public Class MortgageSourcingIntegrationTests

    <Fact>
    Public Sub Execute_WithNoSourcingApplicationInstalled_RunsNothing()
        Dim client As New crmDBA.Client(New crmDBA.DataAccess.DBSetting, "U1", "")
        Dim links As New crmLinks.Links
        ' A new GUID-named folder under the temp path is never created, so no sourcing application
        ' data can be found there.
        links.MBL_datapath = IO.Path.Combine(IO.Path.GetTempPath, Guid.NewGuid.ToString("N"))
        ' The assertion at the end checks that this is still True after Execute, so a call that
        ' runs nothing must leave it unchanged.
        Dim isQuoteOnly As Boolean = True

        Dim result As crmLinks.SourcingIntegration = crmLinks.MortgageSourcingIntegration.Execute(client, links, isQuoteOnly, crmLinks.SourcingApplicantOption.PrimaryClientApplication)

        Assert.Equal(crmLinks.SourcingIntegration.None, result)
        Assert.True(isQuoteOnly)
    End Sub

End Class
