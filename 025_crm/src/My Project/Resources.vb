Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' The program's resources. No .resx file is in the repository: the image is a blank
    ''' placeholder, the texts are written from what their callers need.
    ''' </summary>
    Friend Module Resources

        ' The client list's base query. ClientList2 and the -telsearch start add " Where ..." with
        ' conditions on the aliases Client, Users (the advisor), Admin1User, Admin2User,
        ' LockedByUser and Contacts (the introducer); each column its custom search offers by name
        ' (AdvisorName, Admin1Branch, ...) is selected here under that name. The joins are nested
        ' in brackets, the form Access needs and SQL Server accepts, so both databases take the
        ' same text.
        Private Const ClientSelection As String = _
            "SELECT Client.ClientRef, Client.Salutation, Client.Title_1, Client.FirstName_1, Client.Surname_1, Client.DOB_1 AS dob_1," & _
            " Client.Title_2, Client.FirstName_2, Client.Surname_2, Client.DOB_2 AS dob_2, Client.PresentAddress_Line1_1, Client.PresentAddress_PostCode_1," & _
            " Client.Home_Tel_No_1, Client.Work_Tel_No_1, Client.Mobile_Tel_No_1, Client.Mobile_Tel_No_2, Client.Email_1, Client.Status, Client.CustRef," & _
            " Client.Source, Client.Lead_Received, Client.Created_Date, Client.Last_Modified_Date, Client.IsProspect, Client.LockedOffline," & _
            " Users.User_Name AS AdvisorUserName, Users.Surname AS AdvisorName, Users.Branch AS AdvisorBranch," & _
            " Admin1User.User_Name AS Admin1UserName, Admin1User.Surname AS Admin1Name, Admin1User.Branch AS Admin1Branch," & _
            " Admin2User.User_Name AS Admin2UserName, Admin2User.Surname AS Admin2Name, Admin2User.Branch AS Admin2Branch," & _
            " LockedByUser.User_Name AS LockedByUserName, LockedByUser.Surname AS LockedByName, LockedByUser.Branch AS LockedByBranch," & _
            " Contacts.Contact_Name AS IntroducerName, Contacts.Company_Name AS IntroducerCompanyName" & _
            " FROM ((((Client LEFT JOIN Users ON Client.Advisor = Users.UserRef)" & _
            " LEFT JOIN Users AS Admin1User ON Client.Admin1Ref = Admin1User.UserRef)" & _
            " LEFT JOIN Users AS Admin2User ON Client.Admin2Ref = Admin2User.UserRef)" & _
            " LEFT JOIN Users AS LockedByUser ON Client.LockedBy = LockedByUser.UserRef)" & _
            " LEFT JOIN Contacts ON Client.Introducer = Contacts.ContactRef"

        ' The case list's base query: one row per product, with its client, its mortgage details
        ' (when it has them) and its advisor; ClientList2 adds conditions on ClientProducts,
        ' MortgageDetails and Users.
        Private Const CaseSelection As String = _
            "SELECT ClientProducts.ClientRef, ClientProducts.ID, ClientProducts.CaseReference, ClientProducts.CorporateReference, ClientProducts.Type," & _
            " ClientProducts.Basis, ClientProducts.Provider, ClientProducts.Status, ClientProducts.Application_Date, ClientProducts.Effective_Date," & _
            " MortgageDetails.Offered_Date, MortgageDetails.Exchange_Date, MortgageDetails.Address_Line1, MortgageDetails.Address_PostCode," & _
            " Client.Salutation, Client.Surname_1, Client.PresentAddress_PostCode_1, Users.User_Name AS AdvisorUserName, Users.Branch AS AdvisorBranch" & _
            " FROM ((ClientProducts INNER JOIN Client ON ClientProducts.ClientRef = Client.ClientRef)" & _
            " LEFT JOIN MortgageDetails ON (ClientProducts.ClientRef = MortgageDetails.ClientRef AND ClientProducts.ID = MortgageDetails.ID))" & _
            " LEFT JOIN Users ON ClientProducts.Advisor = Users.UserRef"

        Friend ReadOnly Property ClientSelectionSQLQuery() As String
            Get
                Return ClientSelection
            End Get
        End Property

        Friend ReadOnly Property ClientSelectionAccessQuery() As String
            Get
                Return ClientSelection
            End Get
        End Property

        Friend ReadOnly Property CaseSelectionSQLQuery() As String
            Get
                Return CaseSelection
            End Get
        End Property

        Friend ReadOnly Property CaseSelectionAccessQuery() As String
            Get
                Return CaseSelection
            End Get
        End Property

        ''' <summary>
        ''' The mandatory-question mark (blank placeholder).
        ''' </summary>
        Friend ReadOnly Property exclamation() As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(16, 16)
            End Get
        End Property

    End Module

End Namespace
