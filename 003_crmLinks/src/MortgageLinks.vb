' Imports mortgage cases from an external case system into the CRM's client data set.
' Trigold_Import reads the case list from the userdata.dat Jet database and shows it in a
' selection dialog. For each ticked case it creates a client with a mortgage product, then runs
' getTrigoldOutputQuotes, ReadTriCase and getTrigoldOutputApp in that order. Order matters because
' the quote step fills the shared MortgageSelected object, and ReadTriCase then copies its lender,
' rate and ERC details onto the product and mortgage rows. Each client is then handed to
' ClientImported subscribers or saved, and LastError records why an import stopped.
Option Explicit On 

Imports System.Xml
Imports crmDBA.DataAccess
Imports crmDBA.ClientDataSet
Imports Links = crmLinks.Links

Public Class MortgageLinks

    Dim m_dbSetting As DBSetting
    Dim m_udTables() As String = {"case", "case2", "case3", "case4", "case5", "case6", "case7", "Income", "quotes", "Outgoings", "mortgage_application", "Generic"}
    Dim m_TempFile As String
    ''' <summary>
    ''' The quote chosen for the case being imported. It is replaced with a fresh instance for every
    ''' selected row, so when ImportDocs is False or a case has no quotes, ReadTriCase copies empty
    ''' quote values.
    ''' </summary>
    Public MortgageSelected As New MortgageQuote
    ''' <summary>
    ''' Picks what happens after a case is mapped: RaiseEvents passes the client to ClientImported
    ''' handlers without saving, and WriteDataUsingCRMdba saves it with cd.Save. Any other value
    ''' throws inside the import loop.
    ''' </summary>
    Public Enum ImportOptions As Integer
        RaiseEvents
        WriteDataUsingCRMdba
    End Enum
    Public Event ClientImported(ByVal clientData As crmDBA.Client)
    ''' <summary>
    ''' Set to a readable reason whenever Trigold_Import returns False; it is not cleared on
    ''' success.
    ''' </summary>
    Public LastError As String
    '------------------------------------------
    ' """ Interface to Trigold  
    '------------------------------------------

    'imports a single case from trigold by caseId,userRef,client protion
    Public Function Trigold_Import(ByVal g_links As Links, ByRef cd As crmDBA.Client, ByVal UserRef As String, ByVal ImportOption As ImportOptions, Optional ByVal ImportDocs As Boolean = True) As Boolean
        ' Returns True only after every selected case is processed. The same cd object receives
        ' every selected case, so callers see the state left by the last one. The Jet connection
        ' uses Share Deny None so the database can still be read while the source application has
        ' it open.
        Dim userdataConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & g_links.TRIGOLD_datapath & "\userdata.dat;Mode=Share Deny None;"
        Dim db As New DBSetting
        db.Method = "MSJET"
        db.ConnectString = userdataConn
        Dim ds As System.Data.DataSet

        Dim dc As Data.DataColumn

        ' Only cases with a reference are listed; this narrow column set is what the user sees in
        ' the selection grid.
        Dim dbData As New crmDBA.DBdata("select [case],[ref],[Date],[Surname1] from [case] where [ref] is not null", db)
        ' A Nothing table is how DBdata signals that the query or connection failed.
        If dbData.table Is Nothing Then
            LastError = "Connection to trigold failed"
            Return False
        End If
        'check dbdata is valid

        ds = dbData.ds.Copy
        dbData = Nothing
        ' The grid binds by table name, so the copied table must carry exactly the name passed to
        ' SetDataBinding.
        ds.Tables(0).TableName = "Trigold"
        ' Adds a Boolean Import column defaulting to False, so every case starts unticked and the
        ' grid shows a tick box the user sets.
        dc = New Data.DataColumn
        dc.Caption = "Import"
        dc.DefaultValue = False
        dc.ColumnName = "Import"
        dc.DataType = Type.GetType("System.Boolean")

        ds.Tables(0).Columns.Add(dc)
        Dim f1 As ClientList
        Dim importAll As Boolean
        Dim cnt As Int64
        Dim selcnt As Int64

        ' Keeps reopening the dialog until at least one row is ticked; selcnt is later the divisor
        ' for the progress bar, so leaving with zero would divide by zero.
        Do
            f1 = New ClientList()
            f1.DataGrid1.CaptionText = "Trigold"
            f1.DataGrid1.SetDataBinding(ds, "Trigold")
            importAll = False


            ' Cancel returns the Boolean default, False. Yes means import all, after confirmation.
            ' Any other result keeps whatever rows the user ticked.
            Select Case f1.ShowDialog()
                Case Windows.Forms.DialogResult.Cancel
                    LastError = "Cancelled by user"
                    Exit Function
                Case Windows.Forms.DialogResult.Yes
                    Dim pmb As MsgBoxResult
                    pmb = MsgBox("Are you sure you wish to import all " & ds.Tables(0).Rows.Count & " clients", MsgBoxStyle.OkCancel, "Trigold Import")
                    If pmb <> MsgBoxResult.Ok Then
                        LastError = "Cancelled by user"
                        Return False
                    End If
                    importAll = True
            End Select
            cnt = 0
            selcnt = 0
            For Each row As DataRow In ds.Tables(0).Rows
                ' When importing all, each row is ticked here so the single counting pass and the
                ' import loop below treat both modes the same way.
                If importAll Then row("import") = True
                If row("import") = True Then selcnt += 1
            Next
            If selcnt <> 0 Then
                Exit Do
            Else
                MsgBox("No records selected", MsgBoxStyle.Information, "Trigold Import")
            End If
        Loop

        Dim pb As New ProgressBar
        pb.Show()
        Dim caseid As Long
        For Each row As DataRow In ds.Tables(0).Rows
            If row("import") = True Then
                'import row
                MortgageSelected = New MortgageQuote()
                ' The case key identifies the case in the COM object and in the quotes,
                ' application and documents tables.
                caseid = row("case")

                'create mortgage product 
                cd.CreateClient("", "", "", "Mortgage", "", "", "", "", "", 0, "", "", "", Nothing, Nothing, Nothing)

                ' CreateProduct returns the new product id, and CreateMort adds the mortgage
                ' detail row for it; ReadTriCase later finds both rows by client ref and this id.
                Dim productId As String = cd.CreateProduct("Mortgage", False, True, "Enquiry")
                cd.CreateMort(productId)

                ' Quotes must run before ReadTriCase, because they choose MortgageSelected, whose
                ' values ReadTriCase writes onto the product.
                If ImportDocs Then
                    getTrigoldOutputQuotes(productId, userdataConn, caseid, cd, g_links, "", False)
                End If
                ReadTriCase(caseid, cd, productId, MortgageSelected, True)

                ' Application and saved documents are attached after the case data is mapped;
                ' duplicates are skipped by description.
                getTrigoldOutputApp(productId, userdataConn, caseid, cd, g_links, "")
                ' Adds an audit history row stamped with the importing user and the current time.
                cd.DB.History.AddHistoryRow(cd.ClientRef, "", Now, UserRef, Now(), "", "Imported from trigold", 1, "", "")
                'immediately save it
                Select Case ImportOption
                    Case ImportOptions.RaiseEvents
                        RaiseEvent ClientImported(cd)
                    Case ImportOptions.WriteDataUsingCRMdba

                        ' A failed save stops the batch; cases already saved earlier in the loop
                        ' stay saved.
                        If cd.Save(False, "", True) = False Then
                            LastError = "Save client failed failed"
                            pb.Close()
                            Return False
                        End If

                    Case Else
                        pb.Close()
                        Throw New Exception("Invalid ImportOption")
                End Select

                cnt += 1
                ' Percentage of selected cases done, for example with selcnt 4 the bar reads 25
                ' after the first case and 75 after the third.
                pb.updateBar((100 / selcnt) * cnt)
            End If
        Next
        pb.updateBar(100)
        pb.Close()
        Return True
    End Function
    ''' <summary>
    ''' Late-bound COM case object, created on first use and reused for every later case, since
    ''' loadLong replaces its contents.
    ''' </summary>
    Dim TC As Object 'ActiveX shit
    ''' <summary>
    ''' Loads one case into the COM object and copies its fields onto the first Client and Client2
    ''' rows, the product row, the mortgage detail row and the mortgage and property fact-find rows.
    ''' If loadLong fails it only logs an error, leaving the rows as they were.
    ''' </summary>
    Private Sub ReadTriCase(ByVal caseId As Integer, ByRef cd As crmDBA.Client, ByVal productID As String, ByVal Mortgage As MortgageQuote, Optional ByVal full As Boolean = False)

        'Create a new instance of the trigold active X object
        If TC Is Nothing Then TC = CreateObject("TrigoldCR.TrigoldCase")

        With TC
            If .loadLong(caseId) Then
                Dim client As ClientRow
                Dim client2 As Client2Row
                Dim ff As ffMortgageRow
                Dim pff As ffPropertyRow

                Dim dbr As MortgageDetailsRow
                Dim dbcp As ClientProductsRow
                '''''''''''''''''''''''''''''''''''''''''''
                'Trigold clientbase
                '''''''''''''''''''''''''''''''''''''''''''
                client = cd.DB.Client.Rows(0)
                ' Dates of birth are copied only when the source text parses as a date, so blank
                ' or malformed values keep the existing value.
                If IsDate(.dob_1) Then client.DOB_1 = .dob_1
                If IsDate(.dob_2) Then client.DOB_2 = .dob_2

                client.FirstName_1 = .first1
                client.FirstName_2 = .first2
                client.Surname_1 = .surname1
                client.Surname_2 = .surname2
                client.Sex_1 = .ff_male_or_female1
                client.Sex_2 = .ff_male_or_female2
                client.Title_1 = .prefix.Trim(" ")
                ' The second title is checked for Nothing before trimming, since a
                ' single-applicant case may not supply it.
                If Not .prefix2 Is Nothing Then client.Title_2 = .prefix2.Trim(" ")
                client.Home_Tel_No_1 = .hometel1
                client.Home_Tel_No_2 = .hometel2
                client.Mobile_Tel_No_1 = .mobile1
                client.Mobile_Tel_No_2 = .mobile2

                client.Work_Tel_No_1 = .tel1
                client.Work_Tel_No_2 = .tel2
                client.PresentAddress_PostCode_1 = .postcode_1
                If .address = "" Then
                    client.PresentAddress_Line1_1 = .GetValue("app1_paf_current_address_house_name_number") + " " + .GetValue("app1_paf_current_address_line2")
                    client.PresentAddress_Line2_1 = .GetValue("app1_paf_current_address_line3")
                    client.PresentAddress_Line3_1 = .GetValue("app1_paf_current_address_town")
                    client.PresentAddress_Line4_1 = .GetValue("app1_paf_current_address_county")
                Else
                    ' Splits the free-text address into its first four parts; see DeCatAddr for
                    ' separators and truncation.
                    client.PresentAddress_Line1_1 = DeCatAddr(.address, 1)
                    client.PresentAddress_Line2_1 = DeCatAddr(.address, 2)
                    client.PresentAddress_Line3_1 = DeCatAddr(.address, 3)
                    client.PresentAddress_Line4_1 = DeCatAddr(.address, 4)
                End If

                client.PresentAddress_PostCode_2 = .postcode_2
                If .address2 = "" Then
                    client.PresentAddress_Line1_2 = .GetValue("app2_paf_current_address_house_name_number") + " " + .GetValue("app2_paf_current_address_line2")
                    client.PresentAddress_Line2_2 = .GetValue("app2_paf_current_address_line3")
                    client.PresentAddress_Line3_2 = .GetValue("app2_paf_current_address_town")
                    client.PresentAddress_Line4_2 = .GetValue("app2_paf_current_address_county")
                Else
                    client.PresentAddress_Line1_2 = DeCatAddr(.address2, 1)
                    client.PresentAddress_Line2_2 = DeCatAddr(.address2, 2)
                    client.PresentAddress_Line3_2 = DeCatAddr(.address2, 3)
                    client.PresentAddress_Line4_2 = DeCatAddr(.address2, 4)
                End If
                client.CustRef = .ref
                ' Val turns the text into a number and gives 0 for blank or non-numeric text, so
                ' missing incomes become 0 rather than errors.
                client.Basic_Income_1 = Val(.ff_basic_income1)
                client.Basic_Income_2 = Val(.ff_basic_income2)
                client.MaritalStatus_1 = .ff_marital_status1
                client.MaritalStatus_2 = .ff_marital_status2
                client.Smoker_1 = .smoke_1
                client.Smoker_2 = .smoke_2
                client.Relationship_1 = .relationship_to_other
                client.Relationship_2 = .relationship_to_other_2

                client.PreviousAddress_Line1_1 = DeCatAddr(.ff_previous_address1, 1)
                client.PreviousAddress_Line2_1 = DeCatAddr(.ff_previous_address1, 2)
                client.PreviousAddress_Line3_1 = DeCatAddr(.ff_previous_address1, 3)
                client.PreviousAddress_Line4_1 = DeCatAddr(.ff_previous_address1, 4)

                client.PreviousAddress_PostCode_1 = .ff_prev_pc1
                client.PreviousAddress_Line1_2 = DeCatAddr(.ff_previous_address2, 1)
                client.PreviousAddress_Line2_2 = DeCatAddr(.ff_previous_address2, 2)
                client.PreviousAddress_Line3_2 = DeCatAddr(.ff_previous_address2, 3)
                client.PreviousAddress_Line4_2 = DeCatAddr(.ff_previous_address2, 4)
                client.PreviousAddress_PostCode_2 = .ff_prev_pc2
                client.Nationality_1 = .nationality_1
                client.Nationality_2 = .nationality_2
                client.Best_Time_To_Contact_1 = .contact_time
                client.Best_Time_To_Contact_2 = .contact_time_2
                client2 = cd.DB.Client2.Rows(0)

                ' Contact method is written by column name through SetDataValue, after mapping the
                ' source wording to CRM wording.
                cd.SetDataValue("Preferred_Method_Of_Contact_1", ResolveBestContactMethod(.best_mode_of_contact1))
                cd.SetDataValue("Preferred_Method_Of_Contact_2", ResolveBestContactMethod(.best_mode_of_contact2))

                client.Employment_Status_1 = ResolveEnumEmployerStatus(.emp_status_1)
                client.Employment_Status_2 = ResolveEnumEmployerStatus(.emp_status_2)

                client2.ResidentialStatus_1 = ResolveResidentialStatus(.current_status_1)
                client2.ResidentialStatus_2 = ResolveResidentialStatus(.current_status_2)
                ' Guaranteed income is bonus plus overtime, for example "1000" and "500" give
                ' 1500; blank parts count as 0.
                client2.Income_Guaranteed = Val(.ff_guaranteed_bonus1) + Val(.ff_guaranteed_overtime1)
                client2.Income_Guaranteed_2 = Val(.ff_guaranteed_bonus2) + Val(.ff_guaranteed_overtime2)
                client2.Income_Regular = Val(.ff_regular_bonus1) + Val(.ff_regular_overtime1)
                client2.Income_Regular_2 = Val(.ff_regular_bonus2) + Val(.ff_regular_overtime2)

                client.EmployerAddress_Line1_1 = DeCatAddr(.ff_current_employer_address1, 1)
                client.EmployerAddress_Line2_1 = DeCatAddr(.ff_current_employer_address1, 2)
                client.EmployerAddress_Line3_1 = DeCatAddr(.ff_current_employer_address1, 3)
                client.EmployerAddress_Line4_1 = DeCatAddr(.ff_current_employer_address1, 4)

                client.EmployerAddress_PostCode_1 = .ff_current_emp_pc1
                client.EmployerAddress_Line1_2 = DeCatAddr(.ff_current_employer_address2, 1)
                client.EmployerAddress_Line2_2 = DeCatAddr(.ff_current_employer_address2, 2)
                client.EmployerAddress_Line3_2 = DeCatAddr(.ff_current_employer_address2, 3)
                client.EmployerAddress_Line4_2 = DeCatAddr(.ff_current_employer_address2, 4)
                client.EmployerAddress_PostCode_2 = .ff_current_emp_pc2
                client.EmployerName_1 = .ff_current_employer_name1
                client.EmployerName_2 = .ff_current_employer_name2
                client.Occupation_1 = .ff_occupation1
                client.Occupation_2 = .ff_occupation2
                ' Emails are only overwritten when the source has one, so an existing address is
                ' not blanked.
                If .email1 <> "" Then
                    client.Email_1 = .email1
                End If
                If .email2 <> "" Then
                    client.Email_2 = .email2
                End If

                ' Builds title, initial and surname, for example "Mr", "Sam", "Green" gives "Mr S
                ' Green". A second applicant "Mrs", "Kim", "Green" is appended to give "Mr S Green
                ' & Mrs K Green".
                If client.FirstName_1 <> "" Then
                    client.Salutation = client.Title_1 & " " & client.FirstName_1.Substring(0, 1) & " " & client.Surname_1


                End If
                If client.FirstName_2 <> "" Then
                    With client

                        client.Salutation = .Salutation & " & " & client.Title_2 & " " & client.FirstName_2.Substring(0, 1) & " " & client.Surname_2

                    End With
                End If

                ' The product row created in Trigold_Import, looked up by client ref and product
                ' id.
                dbcp = cd.DB.ClientProducts.FindByClientRefID(cd.ClientRef, productID)
                dbcp.NewBusiness = True
                If IsDate(.recall_date) Then
                    dbcp.Next_Review_Date = .recall_date
                End If
                ' Holder is the last entry of the holders array that GetHolders returns.
                dbcp.Holder = cd.GetHolders(False)(cd.GetHolders(False).Length - 1)
                ' Reason 0 means a purchase and any other number a remortgage; blank or
                ' non-numeric text gives 0 via Val and so counts as a purchase.
                Select Case Val(.reason)
                    Case 0
                        dbcp.Basis = "Purchase"
                    Case Else
                        dbcp.Basis = "Remortgage"
                End Select
                ' Taken from the quote chosen by getTrigoldOutputQuotes, so these stay empty when
                ' no quote was picked.
                dbcp.Description = Mortgage.Description
                dbcp.Payment = Mortgage.InitialCost
                dbcp.Provider = Mortgage.Lender
                dbcp.NewBusinessComplete = Now

                dbr = cd.DB.MortgageDetails.FindByClientRefID(cd.ClientRef, productID)

                dbr.Loan_Amount = Val(.loan)
                dbr.Valuation = Val(.house_price)
                dbr.LTV = Val(.ltv)
                dbr.Deposit = Val(.deposit)
                dbr.InterestOnly_Amount = Val(.endowment)
                dbr.Term = Val(.term)

                ' Method 0 maps to repayment and anything else to interest only; a split flag of
                ' the exact text "True" then overrides both with part and part.
                Select Case Val(.repay_method)
                    Case 0
                        dbr.Repayment_Method = "Repayment"
                    Case Else
                        dbr.Repayment_Method = "Interest only + Investment"
                End Select
                If .split = "True" Then
                    dbr.Repayment_Method = "Part and Part"
                End If
                ' The postcode is upper-cased and only written when present, so a blank source
                ' value leaves the existing one.
                If .postcode <> "" Then
                    dbr.Address_PostCode = .postcode.ToUpper
                End If
                dbr.Address_Line1 = DeCatAddr(.newaddr, 1)
                dbr.Address_Line2 = DeCatAddr(.newaddr, 2)
                dbr.Address_Line3 = DeCatAddr(.newaddr, 3)
                dbr.Address_Line4 = DeCatAddr(.newaddr, 4)

                dbr.ERP_Details = Mortgage.ERC
                dbr.RateType = Mortgage.RateType
                dbr.CurrentRate = Mortgage.Rate
                dbr.Portable = Mortgage.Portable

                ' The mortgage fact-find reuses the product basis as the loan purpose, so it must
                ' follow the Basis assignment above.
                ff = cd.MortgageFactFindRow()


                ff.Valuation = Val(.house_price)
                ff.Purchase_Price = Val(.house_price)
                ff.Loan_Amount = Val(.loan)
                ff.Loan_Purpose = dbcp.Basis
                ff.InterestOnly_Amount = Val(.endowment)
                ff.Term = Val(.term)

                ' The property fact-find copies the address from the mortgage detail row, so it
                ' must come after that row's address lines are set.
                pff = cd.PropertyFactFindRow
                pff.Address_Line1 = dbr.Address_Line1
                pff.Address_Line2 = dbr.Address_Line2
                pff.Address_Line3 = dbr.Address_Line3
                pff.Address_Line4 = dbr.Address_Line4
                pff.Address_PostCode = dbr.Address_PostCode

                ' Year built is written to both rows only when it is positive; blank or zero is
                ' skipped.
                If Val(.year_built) > 0 Then
                    dbr.YearHouseBuilt = Val(.year_built)
                    pff.YearHouseBuilt = Val(.year_built)

                End If
                ' Bedrooms are written when the text is non-empty; non-numeric text still passes
                ' this test and is stored as 0 by Val.
                If .no_of_bed <> "" Then
                    dbr.NumberOfBedrooms = Val(.no_of_bed)
                    pff.NumberOfBedrooms = Val(.no_of_bed)
                End If

            Else
                LogError("Error in Trigold reading client, Please check trigold is installed and working correctly")
            End If
        End With

    End Sub


    ''' <summary>
    ''' Maps the source's numeric employment codes to CRM wording; any other code, including blank,
    ''' gives an empty string.
    ''' </summary>
    Private Shared Function ResolveEnumEmployerStatus(ByVal Trigold_EmployerStatus As String) As String
        Select Case Trigold_EmployerStatus
            Case "4"
                Return "Not Employed"
            Case "2"
                Return "Self Employed"
            Case "0"
                Return "Employed"
            Case "6"
                Return "Retired"
            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Maps the source's contact wording to CRM values with an exact, case-sensitive match;
    ''' anything else gives an empty string.
    ''' </summary>
    Private Shared Function ResolveBestContactMethod(ByVal Trigold_ContactMethod As String) As String
        Select Case Trigold_ContactMethod
            Case "Daytime tel"
                Return "Telephone"
            Case "Email address"
                Return "Email"
            Case Else
                Return ""
        End Select

    End Function


    ''' <summary>
    ''' Matches the source's residential status text exactly as stored, spelling included; unmatched
    ''' values give an empty string.
    ''' </summary>
    Private Shared Function ResolveResidentialStatus(ByVal Trigold_ResidentialStatus As String) As String
        Select Case Trigold_ResidentialStatus
            Case "Own"
                Return "Owner"
            Case "Rented"
                Return "Tenant"
            Case "Parential Home"
                Return "Living with parents"
            Case Else
                Return ""
        End Select

    End Function

    'from lead ref
    'the latest imported client will be the last one scanned in the sequence
    Private Function getCaseID(ByVal userdataConn As String, ByVal productID As String) As Long
        Dim db As DBSetting
        Try

            db.Method = "MSJET"
            db.ConnectString = userdataConn
            ' Looks up the generic table by CRM reference and returns the case number from the
            ' first match. It returns 0 when no row matches or any exception occurs.
            Dim dbData As New crmDBA.DBdata("select * from [generic] where [crmref] =" & dbS(productID), db)

            If dbData Is Nothing Then
                Return 0
            End If

            If dbData.table.Rows.Count = 0 Then Return 0
            Return dbData.ds.Tables(0).Rows(0)("case")
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Makes two passes: application files from the apps folder, then saved documents from the
    ''' saved folder. A file is attached only if it exists on disk and no document with the same
    ''' description is already on the client. If the second query fails, applications already
    ''' attached in the first pass stay attached.
    ''' </summary>
    Private Sub getTrigoldOutputApp(ByVal productID As String, ByVal userdataConn As String, ByVal caseid As Long, ByRef cd As crmDBA.Client, ByVal g_links As Links, ByVal taskID As String)
        Dim db As New DBSetting
        db.Method = "MSJET"
        db.ConnectString = userdataConn
        Dim dr As DataRow
        Dim dbData As New crmDBA.DBdata("select * from [mortgage_application] where [case_no] =" & caseid, db)
        Dim filename As String
        Dim description As String

        If dbData.table Is Nothing Then
            MsgBox("error reading Trigold mortgage applications", MsgBoxStyle.Information, "Trigold Import")
            Exit Sub
        End If

        For Each dr In dbData.table.Rows
            filename = g_links.TRIGOLD_datapath & "\apps\" & dr("filename")
            'check if file exists
            If Dir(filename) <> "" And Not dr("filename") Is DBNull.Value Then
                ' Description is the application type plus lender, for example type "Full" and
                ' lender "X" give "Full application, X". This text is also the duplicate key.
                description = dr("type") & " application, " & dr("lender_name")
                'so is in docs table?
                If cd.DB.Documents.Select("[Description] = " & dbS(description)).Length = 0 Then
                    cd.ImportDoc(filename, description, productID, taskID, False, Date.MinValue)
                End If
            End If
        Next

        'docs

        dbData = New crmDBA.DBdata("select * from [documents] where [caseID] =" & caseid, db)
        Dim documentFile As String
        Dim documentDescription As String

        If dbData.table Is Nothing Then
            MsgBox("error reading Trigold documents", MsgBoxStyle.Information, "Trigold Import")
            Exit Sub
        End If

        For Each dr In dbData.table.Rows
            documentFile = g_links.TRIGOLD_datapath & "\saved\" & dr("DocFileName")
            'check if file exists
            If Dir(documentFile) <> "" And Not dr("DocFileName") Is DBNull.Value Then
                documentDescription = dr("Description")
                'so is in docs table?
                If cd.DB.Documents.Select("[Description] = " & dbS(documentDescription)).Length = 0 Then
                    cd.ImportDoc(documentFile, documentDescription, productID, taskID, False, Date.MinValue)
                End If
            End If
        Next
        dbData = Nothing

    End Sub
    ''' <summary>
    ''' Attaches every saved quote file for the case, then picks one quote into MortgageSelected.
    ''' One row is used directly. With several rows, the user chooses when Prompt is True, otherwise
    ''' the last row returned is used. With no rows, MortgageSelected stays empty. Trigold_Import
    ''' always passes False for Prompt.
    ''' </summary>
    Private Sub getTrigoldOutputQuotes(ByVal productID As String, ByVal userdataConn As String, ByVal caseid As Long, ByRef cd As crmDBA.Client, ByVal g_links As Links, ByVal taskID As String, Optional ByVal Prompt As Boolean = False)
        Dim db As New DBSetting
        db.Method = "MSJET"
        db.ConnectString = userdataConn
        Dim dr As DataRow
        Dim dbData As New crmDBA.DBdata("select * from [quotes] where [case] =" & caseid, db)
        Dim filename As String
        Dim description As String
        If dbData.table Is Nothing Then
            MsgBox("error reading Trigold output", MsgBoxStyle.Information, "Trigold Import")
            Exit Sub
        End If
        For Each dr In dbData.table.Rows

            filename = g_links.TRIGOLD_datapath & "\saved\" & dr("RTFfile")
            'check if file exists
            If Dir(filename) <> "" And Not dr("RTFfile") Is DBNull.Value Then
                ' Tabs in the info text become commas, for example "A<tab>B" gives "Mortgage Quote
                ' - A,B"; this description is the duplicate key.
                description = "Mortgage Quote" & " - " & Replace(dr("info"), vbTab, ",")
                'so is in docs table?
                If cd.DB.Documents.Select("[Description] = " & dbS(description)).Length = 0 Then
                    cd.ImportDoc(filename, description, productID, taskID, False, Date.MinValue)
                End If
            End If

        Next
        ' Reset here so a quote chosen for a previous case cannot carry over when this case has
        ' none.
        MortgageSelected = New MortgageQuote
        'look it up
        'has to be one, check for cancel?
        If dbData.table.Rows.Count = 1 Then
            GetQuote(dbData.table.Rows(0))
        ElseIf dbData.table.Rows.Count > 1 Then
            If Prompt Then
                ' Renamed so the dialog grid can bind by the table name passed to SetDataBinding.
                dbData.table.TableName = "Trigold"
                Dim f As New SelectQuote
                f.Quotes.SetDataBinding(dbData.ds, "Trigold")
                Dim rnm As Int32
                ' If the dialog is not confirmed, no quote is copied and MortgageSelected stays
                ' empty.
                If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                    rnm = f.Quotes.CurrentCell.RowNumber
                    GetQuote(dbData.table.Rows(rnm))
                End If
                f = Nothing
            Else
                ' Without a prompt, the last row as returned by the unordered query is taken.
                GetQuote(dbData.table.Rows(dbData.table.Rows.Count - 1))
            End If
        End If
        dbData = Nothing
    End Sub
    ''' <summary>
    ''' Copies one quote row into MortgageSelected, using dbnonull on each column and Val for
    ''' numeric ones. It then reads ERC, portability and procuration fee from the XML illustration
    ''' stored with the quote.
    ''' </summary>
    Private Sub GetQuote(ByVal drow As System.Data.DataRow)
        '1/rev add in quote stuff for PXI
        MortgageSelected.Lender = dbnonull(drow.Item("Lender"))
        MortgageSelected.Description = dbnonull(drow.Item("Basis"))
        MortgageSelected.InitialCost = Val(dbnonull(drow.Item("Initial_Payment")))
        MortgageSelected.Cashback = Val(dbnonull(drow.Item("Cashback")))
        MortgageSelected.Loan_Amount = CLng(Val(dbnonull(drow.Item("Loan"))))
        ' Formatted with "#.00", so 4.5 becomes "4.50" and 0 becomes ".00", because "#" drops a
        ' leading zero.
        MortgageSelected.Rate = Val(dbnonull(drow.Item("Interest_Rate"))).ToString("#.00")
        ' The checks run in order and the last match wins, so a description with both "Fixed" and
        ' "Tracker" ends as Tracker. With none of the words, RateType keeps its default.
        If MortgageSelected.Description.IndexOf("Fixed") <> -1 Then
            MortgageSelected.RateType = "Fixed"

        End If
        If MortgageSelected.Description.IndexOf("Discount") <> -1 Then
            MortgageSelected.RateType = "Discount"
        End If
        If MortgageSelected.Description.IndexOf("Tracker") <> -1 Then
            MortgageSelected.RateType = "Tracker"
        End If
        Dim node As XmlNode
        Dim illus_data As String


        Dim xmlDoc As New XmlDocument
        Try
            illus_data = dbnonull(drow.Item("illustration_data"))
            ' With no stored illustration, the quote keeps only the column values set above.
            If illus_data = "" Then Exit Sub 'might not have been saved
            ' Every ampersand is escaped before parsing so bare ampersands load. Text that is
            ' already escaped gains a second level, so "&amp;" loads as the literal "&amp;".
            illus_data = illus_data.Replace("&", "&amp;")
            xmlDoc.LoadXml(illus_data)

        Catch ex As Exception
            ' On a parse failure the raw text and the exception are logged and emailed to an error
            ' mailbox, and the XML fields stay unset.
            LogError("Error reading back Quote Data")
            SendEmailWSnoProxy("trigold.errors@mail.example", "Trigold PXI error", illus_data & vbNewLine & vbNewLine & ex.ToString)
            Exit Sub
        End Try

        ' Walks the children of the Illustration element under the document's first node; only
        ' ERC, Portable and ProcFee are read, and other elements are ignored.
        For Each node In xmlDoc.FirstChild("Illustration")


            Select Case node.Name
                Case "ERC"
                    MortgageSelected.ERC = node.InnerText
                Case "Portable"
                    MortgageSelected.Portable = node.InnerText
                Case "ProcFee"
                    ' Val gives 0 for a blank or non-numeric fee.
                    MortgageSelected.ProcFee = Val(node.InnerText)


            End Select
        Next
    End Sub

    Private Function saveClient(ByVal connection As String, ByVal caseID As Long) As Boolean
        Return True


    End Function
    Private Shared Sub ConcatAddr(ByVal ParamArray para() As System.ParamArrayAttribute)
        Dim i As Integer
        Dim s As String
        For i = 0 To para.Length - 1
            If s <> "" Then s &= ", "
            s += para.GetValue(i)
        Next

    End Sub
    Private Shared Function DeCatAddr(ByVal address As String, ByVal line As Int32) As String
        If address = "" Then Return "" 'possible exit
        'Possibly 4 lines here
        address = Replace(address, ",", "¦")
        address = Replace(address, vbCrLf, "¦")
        address = Replace(address, vbCr, "¦")
        address = Replace(address, vbLf, "¦")
        Dim addrbits As String() = address.Split("¦")
        Dim ts As String
        If addrbits.Length >= line Then
            ts = addrbits(line - 1).Trim(" ")
            ts = ts.Trim(ControlChars.Cr)
            ts = ts.Trim(ControlChars.Lf)
            ts = ts.TrimStart(" ")
            ' Parts are capped at 50 characters, which keeps long text within the address fields
            ' they are written to.
            If ts.Length > 50 Then ts = ts.Substring(0, 50)
            Return ts
        End If
        Return ""
    End Function
#Region "PXI"
    Private Function ReadPXI(ByRef mortRec As MortgageDetailsRow, ByVal g_links As Links) As Long
        Dim m As New MORTGAGE
        LoadClass(g_links.TRIGOLD_datapath & "\crm.xml", m)


    End Function 'We are no longer using PXI files
#End Region


    ''' <summary>
    ''' Keeps the database setting passed by the caller for the lifetime of the instance.
    ''' </summary>
    Public Sub New(ByVal p_dbSetting As DBSetting)
        MyBase.New()
        m_dbSetting = p_dbSetting
    End Sub

End Class
