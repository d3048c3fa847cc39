' Builds a two-applicant mortgage sourcing request from the first rows of the client's Client and
' Client2 tables plus the public property fields, saves it as XML in the temp folder, and passes
' it to an external quoting application through late-bound COM. Start reads that application's
' output file path from the local-machine registry, deletes any old output before the run, and
' calls GetQuotes afterwards if the file exists. GetQuotes reads each PRODUCT node, maps its
' product code to a policy type name and adds it to the client as term insurance. Address packs
' five text lines into the request's address type.
Imports System.Xml
Imports System.Xml.Schema
Imports System.IO
Imports crmDBA

Public Class LG
    ''' <summary>
    ''' Must be set before Start; its DB tables supply every applicant value and GetQuotes adds the
    ''' imported products to it.
    ''' </summary>
    Public Client As Client
    ''' <summary>
    ''' Passed to Address in order, so MortAddr3 ends up in Town and MortAddr4 in County.
    ''' </summary>
    Public MortAddr1 As String
    Public MortAddr2 As String
    Public MortAddr3 As String
    Public MortAddr4 As String
    Public MortAddrPC As String
    ''' <summary>
    ''' Sent with its Specified flag always True, so a field left unset goes out as 0.
    ''' </summary>
    Public NumberBedrooms As Byte
    Public ConstructionYear As Integer
    Public LoanAmountRequired As Long
    ''' <summary>
    ''' SByte limits the term to -128..127; the attribute is needed because SByte is not
    ''' CLS-compliant on a public member.
    ''' </summary>
    <CLSCompliant(False)>
    Public TermRequired As SByte

    Public Sub Start()

        Dim d As New MortgageSourcingDataControl
        d.CurrentDate = Now
        d.CurrentTime = Now
        d.MessageVersion = 1

        Dim sourcingData As New MortgageSourcingData
        With sourcingData
            .Control = d

            ' The VB bound is the upper index, so this makes three slots, 0 to 2; the code fills 0
            ' and 1.
            ReDim .Applicant(2)
            Dim a As New MortgageSourcingDataApplicant
            With a
                .CustomerReference = "Full Factfind"
                Dim b As New MortgageSourcingDataApplicantPresentAddress
                ' The _1 columns of row 0 hold the first applicant; the second applicant below
                ' reads the _2 columns of the same row.
                b.Address = Me.Address(Client.DB.Client(0).PresentAddress_Line1_1, Client.DB.Client(0).PresentAddress_Line2_1, Client.DB.Client(0).PresentAddress_Line3_1, Client.DB.Client(0).PresentAddress_Line4_1, Client.DB.Client(0).PresentAddress_PostCode_1)
                ' Typed DataSet accessors throw on DBNull, so each nullable column is checked
                ' first and left unset when empty.
                If Not Client.DB.Client2(0).IsPresentAddress_DateMoved_1Null() Then
                    b.DateMoved = Client.DB.Client2(0).PresentAddress_DateMoved_1
                End If
                .PresentAddress = b

                ' ** Applicant client info ***
                Dim c As New MortgageSourcingDataApplicantClient
                c.Title = Client.DB.Client(0).Title_1
                c.Forename = Client.DB.Client(0).FirstName_1
                c.Surname = Client.DB.Client(0).Surname_1
                If Client.DB.Client(0).IsDOB_1Null = False Then
                    c.DateOfBirth = Client.DB.Client(0).DOB_1
                End If
                ' Only the exact text "Yes" gives 1; any other value, blank included, gives 0.
                c.Smoker = IIf(Client.DB.Client(0).Smoker_1 = "Yes", 1, 0)
                ' Any value other than "Male", blank included, is sent as Female.
                If Client.DB.Client(0).Sex_1 = "Male" Then
                    c.Sex = MortgageSourcingDataApplicantClientSex.Male
                Else
                    c.Sex = MortgageSourcingDataApplicantClientSex.Female
                End If
                c.RelationshipApplicant = Client.DB.Client(0).Relationship_1

                ' ** Applicant employment info **
                Dim d1 As New MortgageSourcingDataApplicantEmployment
                Dim d2 As New MortgageSourcingDataApplicantEmploymentEmployed
                Dim e As New Income
                ' The Specified flag marks the optional value as present; it becomes True only
                ' when the column holds data.
                If Client.DB.Client(0).IsBasic_Income_1Null = False Then
                    e.BasicAnnualSalary = Client.DB.Client(0).Basic_Income_1
                    e.BasicAnnualSalarySpecified = True
                End If
                If Client.DB.Client2(0).IsTotalNetIncomePerMonthNull = False Then
                    e.NetIncomeMonthly = Client.DB.Client2(0).TotalNetIncomePerMonth
                    e.NetIncomeMonthlySpecified = True
                End If
                d2.Income = e
                d1.Employed = d2
                .Employment = d1

                .Client = c
            End With
            .Applicant(0) = a

            ' A fresh object for the second applicant, filled the same way as the first.
            a = New MortgageSourcingDataApplicant
            With a
                .CustomerReference = "Full Factfind"
                Dim b As New MortgageSourcingDataApplicantPresentAddress
                b.Address = Me.Address(Client.DB.Client(0).PresentAddress_Line1_2, Client.DB.Client(0).PresentAddress_Line2_2, Client.DB.Client(0).PresentAddress_Line3_2, Client.DB.Client(0).PresentAddress_Line4_2, Client.DB.Client(0).PresentAddress_PostCode_2)
                If Not Client.DB.Client2(0).IsPresentAddress_DateMoved_2Null() Then
                    b.DateMoved = Client.DB.Client2(0).PresentAddress_DateMoved_2
                End If
                .PresentAddress = b

                ' ** Applicant client info ***
                Dim c As New MortgageSourcingDataApplicantClient
                c.Title = Client.DB.Client(0).Title_2
                c.Forename = Client.DB.Client(0).FirstName_2
                c.Surname = Client.DB.Client(0).Surname_2
                If Client.DB.Client(0).IsDOB_2Null = False Then
                    c.DateOfBirth = Client.DB.Client(0).DOB_2
                End If
                c.Smoker = IIf(Client.DB.Client(0).Smoker_2 = "Yes", 1, 0)
                If Client.DB.Client(0).Sex_2 = "Male" Then
                    c.Sex = MortgageSourcingDataApplicantClientSex.Male
                Else
                    c.Sex = MortgageSourcingDataApplicantClientSex.Female
                End If
                c.RelationshipApplicant = Client.DB.Client(0).Relationship_2

                ' ** Applicant employment info **
                Dim d1 As New MortgageSourcingDataApplicantEmployment
                Dim d2 As New MortgageSourcingDataApplicantEmploymentEmployed
                Dim e As New Income
                If Client.DB.Client(0).IsBasic_Income_2Null = False Then
                    e.BasicAnnualSalary = Client.DB.Client(0).Basic_Income_2
                    e.BasicAnnualSalarySpecified = True
                End If
                If Client.DB.Client2(0).IsTotalNetIncomePerMonthNull = False Then
                    e.NetIncomeMonthly = Client.DB.Client2(0).TotalNetIncomePerMonth
                    e.NetIncomeMonthlySpecified = True
                End If
                d2.Income = e
                d1.Employed = d2
                .Employment = d1

                .Client = c
            End With
            .Applicant(1) = a

            Dim mortgage = New MortgageSourcingDataMortgage
            With mortgage
                ' Always 2, whatever the _2 columns contain.
                .NumberOfApplicants = SByte.Parse("2")
                .NumberOfApplicantsSpecified = True
                .LoanAmountRequired = LoanAmountRequired
                .LoanAmountRequiredSpecified = True
                .TermRequired = TermRequired
                .TermRequiredSpecified = True
            End With
            .Mortgage = mortgage

            Dim f As New MortgageSourcingDataPropertyToBeMortgaged
            f.Address = Me.Address(MortAddr1, MortAddr2, MortAddr3, MortAddr4, MortAddrPC)
            f.NumberBedrooms = NumberBedrooms
            f.NumberBedroomsSpecified = True
            f.ConstructionYear = ConstructionYear
            f.ConstructionYearSpecified = True
            .PropertyToBeMortgaged = f

            ' ** save the input file **
            Dim fname As String = Path.GetTempPath() & "\lg.xml"
            DataAccess.SaveClass(Of MortgageSourcingData)(fname, sourcingData)

            ' ** find the location of the lg executable **
            Dim p As String = DataAccess.RegValue(Microsoft.Win32.RegistryHive.LocalMachine, "SOFTWARE\Legal & General\Protection Choices", "Mortgage_Network_QuoteData_Path_PC", "")
            If p = "" Then
                DataAccess.MsgBox("Error starting protection choices application, no registry key found", MsgBoxStyle.Information, "The Key")
                Exit Sub
            End If

            ' ** delete the output file **
            If Dir(p) <> "" Then
                Kill(p)
            End If

            ' ** run the executable
            Dim o As Object
            Try
                o = CreateObject("Choices32.Startup")
                o.msfilepath = fname
                o.pcfilepath = DataAccess.getTempFolder() & "lgout.xml"
                ' If creation or any call fails, a message is shown and execution still falls
                ' through to the output check.
                o.parse()
            Catch ex As Exception
                Call DataAccess.MsgBox("Error starting protection choices application", MsgBoxStyle.Information, "The Key")
            End Try

            ' ** get the quotes **
            If Dir(p) <> "" Then
                GetQuotes(p)
            End If
            o = Nothing
        End With
    End Sub

    Public Sub GetQuotes(ByVal filename As String)

        Dim xmlDoc As New XmlDocument
        Dim xmlChildNode As XmlNode
        Dim nodes As XmlNodeList
        Dim node As XmlNode
        Dim cnt As Integer

        ' Without a resolver, Load does not fetch external resources such as DTDs named in the
        ' file.
        xmlDoc.XmlResolver = Nothing
        Try
            xmlDoc.Load(filename)
        Catch ex As Exception
            Call DataAccess.MsgBox("Error loading quote file", MsgBoxStyle.Information, "The Key")
            Exit Sub
        End Try

        ' Without a match, SelectNodes gives an empty list, so nothing is added and no count
        ' message appears.
        nodes = xmlDoc.SelectNodes("PROTECTION_CHOICES_AND_MORTGAGE_DECISIONS_PREPOPULATION_MESSAGE/APPLICATION/PRODUCT_DETAILS/PRODUCT")
        If nodes IsNot Nothing Then

            For Each node In nodes

                Dim benefitType As String = ""
                Dim benefit As Long = 0
                Dim policyType As String
                Dim modalPermium As Double = 0.0
                Dim paymentType As String = "M"
                Dim insurer As String
                Dim term As Integer = 0
                Dim waiver As String = ""
                Dim commission As Double = 0.0
                Dim notes As String = ""

                ' Each PRODUCT needs TYPE and LIFE attributes; a missing one makes Attributes
                ' return Nothing, and .Value then throws outside any Try.
                policyType = node.Attributes("TYPE").Value
                insurer = node.Attributes("LIFE").Value

                For Each xmlChildNode In node.ChildNodes
                    Select Case xmlChildNode.Name
                        Case "COVER_TYPE"
                            benefitType = xmlChildNode.InnerText
                        Case "BENEFIT_AMOUNT"
                            ' The text converts implicitly, e.g. "150000" becomes 150000;
                            ' non-numeric text throws here, as it does for TERM and
                            ' COMMISSION_INITIAL_AMOUNT.
                            benefit = xmlChildNode.InnerText
                        Case "PREMIUM"
                            modalPermium = CDbl(xmlChildNode.InnerText)
                        Case "PREMIUM_FREQUENCY"
                            ' Only the first character is kept, e.g. "Monthly" gives "M"; an empty
                            ' element makes Substring throw, and a missing one leaves the default
                            ' "M".
                            paymentType = xmlChildNode.InnerText.Substring(0, 1)
                        Case "TERM"
                            term = xmlChildNode.InnerText
                        Case "WAIVER_COVER"
                            waiver = xmlChildNode.InnerText
                        Case "COMMISSION_INITIAL_AMOUNT"
                            commission = xmlChildNode.InnerText
                        Case "DEFERRED_PERIOD"
                            ' Each note ends with CRLF, e.g. a period of 4 then a split of 50
                            ' gives "DEFERRED PERIOD 4" and "PERCENTAGE SPLIT 50" on separate
                            ' lines.
                            notes &= "DEFERRED PERIOD " & xmlChildNode.InnerText & vbCrLf
                        Case "PERCENTAGE_SPLIT"
                            notes &= "PERCENTAGE SPLIT " & xmlChildNode.InnerText & vbCrLf
                    End Select
                Next

                ' For example, "LTACIC" with COVER_TYPE "Level" becomes "Level Term Assurance",
                ' and "MTA" with "Decreasing" becomes "Decreasing Term Assurance"; unlisted codes
                ' pass through unchanged.
                Select Case policyType
                    Case "MTA", "MTACIC", "LTA", "LTACIC", "FPIPLIFE", "FPIPLIFECIC"
                        If benefitType = "Decreasing" Then
                            policyType = "Decreasing Term Assurance"
                        Else
                            policyType = "Level Term Assurance"
                        End If
                    Case "MCIC", "CIC", "FPIPCIC"
                        policyType = "Standalone Critical Illness"
                    Case "MPPI", "MPI", "MPIU"
                        policyType = "MPPI"
                End Select
                ' The first argument is a fixed provider name, while the insurer comes from the
                ' LIFE attribute; each product is added as soon as it is read, before any later
                ' node is parsed.
                Client.AddTermInsurance("Legal & General", policyType, benefit, term, modalPermium, paymentType, commission, waiver, "", "", insurer, notes)
                cnt = cnt + 1
            Next
            ' The count message appears only when at least one product was added.
            If cnt > 0 Then
                Call DataAccess.MsgBox(cnt & " Product(s) added to client file", MsgBoxStyle.OkOnly, "Quote Import")
            End If
        End If
    End Sub

    Private Function Address(ByVal l1 As String, ByVal l2 As String, ByVal l3 As String, ByVal l4 As String, postCode As String) As Address

        Dim a As New Address

        a.Line1 = l1
        a.Line2 = l2
        a.Town = l3
        a.County = l4
        a.Postcode = postCode

        Return a
    End Function

End Class
