' Turns a client's enquiry and fact-find data into a new application inside a late-bound object,
' one numbered entry at a time through SetEntry. All the work runs from the constructor through
' SetAppsTmp. SetAppsTmp creates the object, picks a client ID, and pushes income, budget,
' applicant, mortgage and contact values. It can then ask a second object to save the application
' under that ID. SetApplicantData and SetMortgageInfoData write into the same shared field, and
' entries 229 and 487 are built up across several steps by reading back through GetEntryAsInteger,
' so the order of those steps matters.
Imports crmLinks.MBLapplication.Integration
Imports crmDBA
Namespace MBLapplication
    ''' <summary>
    ''' Serializable and sealed. Each instance keeps only the late-bound object and the chosen
    ''' client ID.
    ''' </summary>
    <Serializable()> Public NotInheritable Class AppsTemp
        ''' <summary>
        ''' Typed as Object, so every SetEntry and GetEntry on it is resolved at run time. A wrong
        ''' member name or argument type only fails when that line runs, and the file needs Option
        ''' Strict Off to compile.
        ''' </summary>
        Private mblAppsTmp As Object

        ''' <summary>
        ''' Registry key that GetNextClientID reads and writes to keep the last issued client number
        ''' across runs. It sits under HKEY_LOCAL_MACHINE, so writing to it needs rights to that
        ''' hive.
        ''' </summary>
        Private Const MTEClientRegKeyName As String = "HKEY_LOCAL_MACHINE\SOFTWARE\thekey\"

        Private m_mblClientID As Integer
        ''' <summary>
        ''' Set by SetAppsTmp according to ClientIDOptions: the next number from GetNextClientID, 0
        ''' when the second object is to number the client, or -1 when no ID is used. The same value
        ''' is also written to entry 1.
        ''' </summary>
        Public Property mblClientID() As Integer
            Get
                Return m_mblClientID
            End Get
            Set(ByVal value As Integer)
                m_mblClientID = value
            End Set
        End Property

        ''' <summary>
        ''' Construction performs the whole transfer in one go, so a caller reads mblClientID
        ''' afterwards to learn which ID the application received.
        ''' </summary>
        Public Sub New(ByRef MortgageInfo As MortgageSourcingInfo, ByRef ClientData As Client, ByVal Links As Links, ByVal Advisor As String, ByVal ClientIDOption As ClientIDOptions)
            SetAppsTmp(MortgageInfo, ClientData, Links, Advisor, ClientIDOption)
        End Sub

        ''' <summary>
        ''' The steps run in a fixed order. The objects are created and NewApp is called before any
        ''' SetEntry. Entry 229 is set from the preferences before SetMortgageInfoData adds to it,
        ''' and SetMortgageInfoData adds to 487 before the credit-issue flags are ORed into it.
        ''' Returns False when an object cannot be created, when NewApp fails, or when a
        ''' broker-numbered client still has ID 0 after saving, and True otherwise.
        ''' </summary>
        Private Function SetAppsTmp(ByRef MortgageInfo As MortgageSourcingInfo, ByRef cd As Client, ByVal g_links As Links, ByVal Advisor As String, ByVal ClientIDOption As ClientIDOptions) As Boolean
            ' Creates a new Application in MBLAPP and sets the information from the enquiry.
            Dim Income1 As Integer
            Dim Income2 As Integer
            Dim client2row As ClientDataSet.Client2Row
            Dim appsTMPCDB As Object

            ' The save object is needed only when the broker side numbers the client, because only
            ' that path calls AppsTmpToCDB at the end. Creating it first stops the method before
            ' anything is written if it is missing.
            If ClientIDOption = ClientIDOptions.CreateNewClientBrokerNextNumber Then
                Try
                    appsTMPCDB = CreateObject("MBLCDBinterface.CDBAppsTmp")
                Catch ex As Exception
                    DataAccess.MsgBox("MBL not installed, unable to start link (missing MBL CDBinterface)", MsgBoxStyle.Information, "The Key")
                    Return False
                End Try
            End If

            ' A failed creation shows a message and leaves through Exit Function, which returns
            ' the Boolean default False.
            Try
                mblAppsTmp = CreateObject("mblAppsTmp.mblApps") ' set the inerface to GalnoRix
            Catch ex As Exception
                DataAccess.MsgBox("MBL/MTE not installed, unable to start link", MsgBoxStyle.Information, "The Key")
                Exit Function
            End Try

            ' NewApp starts a blank application that every SetEntry below writes into. A failure
            ' here is logged and returns False before any entry is set.
            Try
                mblAppsTmp.NewApp()
            Catch ex As Exception
                DataAccess.LogError("Error Creating new Client in MBL")
                Exit Function
            End Try

            mblAppsTmp.SetEntry(2, Advisor)
            ' The ID is chosen before entry 1 is written. KeyNextNumber consumes a number from
            ' GetNextClientID, which updates the registry even if later steps fail. Any other
            ' option throws, after NewApp has already run.
            If ClientIDOption = ClientIDOptions.CreateNewClientKeyNextNumber Then
                m_mblClientID = GetNextClientID()
            ElseIf ClientIDOption = ClientIDOptions.CreateNewClientBrokerNextNumber Then
                m_mblClientID = 0
            ElseIf ClientIDOption = ClientIDOptions.DontUseClientID Then
                m_mblClientID = -1
            Else
                Throw New Exception("Invalid ClientIDOption")
            End If

            ' SaveSetting stores these values per user under the VB program-settings area for the
            ' "thekey\BrokerLink" section: the client reference, connection string and method,
            ' document and temp paths, and the current user.
            SaveSetting("thekey", "BrokerLink", "keyClientRef", cd.ClientRef)
            SaveSetting("thekey", "BrokerLink", "ConnectString", cd.DBsetting.ConnectString)
            SaveSetting("thekey", "BrokerLink", "ConnectMethod", cd.DBsetting.Method)
            SaveSetting("thekey", "BrokerLink", "ConnectFilePath", cd.DBsetting.DocumentsFilePath)
            SaveSetting("thekey", "BrokerLink", "ConnectTempPath", cd.DBsetting.TempFilePath)
            SaveSetting("thekey", "BrokerLink", "CurrentUser", cd.CurrentUserRef)
            ' QuoteFileCount is reset to "0" together with the deletion of quote files below, so a
            ' new application starts with no quote files counted.
            SaveSetting("thekey", "BrokerLink", "QuoteFileCount", "0")

            Try
                ' Removes earlier BrokerInsuranceQuotes*.xml files from the temp path. Kill raises
                ' an error when no file matches, and any such error is ignored so the link carries
                ' on.
                Kill(cd.DBsetting.TempFilePath & "BrokerInsuranceQuotes*.xml")
            Catch ex As Exception

            End Try

            ' mblClientID here is the value just chosen: a positive number, 0 or -1.
            mblAppsTmp.SetEntry(1, mblClientID)

            ' Only the first Client2 row is used. Its incomes go straight to their entries, and
            ' its self-employed last-year net figures are also folded into Income1 and Income2.
            If cd.DB.Client2.Rows.Count > 0 Then
                client2row = cd.DB.Client2(0)

                If Not client2row.IsIncome_GuaranteedNull Then
                    mblAppsTmp.SetEntry(10, client2row.Income_Guaranteed) ' Int1Parttime/guaranteedincome
                End If
                If Not client2row.IsIncome_RegularNull Then
                    mblAppsTmp.SetEntry(11, client2row.Income_Regular) ' Int2outsideOT
                End If
                If Not client2row.IsIncome_Guaranteed_2Null Then
                    mblAppsTmp.SetEntry(19, client2row.Income_Guaranteed_2) ' Int1Parttime/guaranteedincome
                End If
                If Not client2row.IsIncome_Regular_2Null Then
                    mblAppsTmp.SetEntry(20, client2row.Income_Regular_2) ' Int2outsideOT
                End If

                ' The income totals start at 0, take the self-employed last-year net here and the
                ' basic income after. For example, seYearLastNet 20000 plus Basic_Income_1 30000
                ' gives Income1 = 50000. With both fields null the total stays 0 and is still sent
                ' to entry 9.
                If Not client2row.IsseYearLastNetNull Then
                    Income1 += client2row.seYearLastNet
                End If
                If Not client2row.IsseYearLastNet_2Null Then
                    Income2 += client2row.seYearLastNet_2
                End If


                ' Only "Temp" is renamed. Any other basis text is passed through unchanged.
                Select Case client2row.EmployedBasis_1
                    Case "Temp" : mblAppsTmp.SetEntry(498, "Temporary")
                    Case Else : mblAppsTmp.SetEntry(498, client2row.EmployedBasis_1)
                End Select

            End If 'If cd.DB.Client2.Rows.Count > 0 Then

            ' Client(0) holds both applicants' columns side by side, with the suffixes _1 and _2.
            Dim ClientRow As ClientDataSet.ClientRow = cd.DB.Client(0)

            ' Get41 combines both applicants' proof-of-income and employment answers into one bit
            ' mask; see Get41 for the bit values.
            mblAppsTmp.SetEntry(41, Get41(cd.DB.Client(0), cd.MortgageFactFindRow())) 'sec Emp Yes 1 Homebuyer etc

            If Not ClientRow.IsBasic_Income_1Null Then
                Income1 += ClientRow.Basic_Income_1
            End If

            If Not ClientRow.IsBasic_Income_2Null Then
                Income2 += ClientRow.Basic_Income_2
            End If

            ' Packs both applicants into one number. Adds 1 or 2 for applicant 1 male or female, 4
            ' or 8 for applicant 2, and 16 and 32 for each smoker. For example, applicant 1 male
            ' smoker and applicant 2 female non-smoker gives 1 + 16 + 8 = 25. Sex text other than
            ' "Male" or "Female" adds nothing.
            Dim SexSmoke As Integer = 0
            If ClientRow.Sex_1 = "Male" Then SexSmoke += 1
            If ClientRow.Sex_1 = "Female" Then SexSmoke += 2
            If ClientRow.Sex_2 = "Male" Then SexSmoke += 4
            If ClientRow.Sex_2 = "Female" Then SexSmoke += 8
            If ClientRow.Smoker_1 = "Yes" Then SexSmoke += 16
            If ClientRow.Smoker_2 = "Yes" Then SexSmoke += 32

            'budget
            If Not client2row.IsBudget_Credit_CardNull Then
                ' Each budget figure is copied only when present, so a null leaves that entry at
                ' whatever NewApp gave it.
                mblAppsTmp.SetEntry(517, client2row.Budget_Credit_Card)
            End If

            If Not client2row.IsBudget_HPNull Then
                mblAppsTmp.SetEntry(522, client2row.Budget_HP)
            End If

            If Not client2row.IsBudget_Council_TaxNull Then
                mblAppsTmp.SetEntry(530, client2row.Budget_Council_Tax)
            End If

            If Not client2row.IsBudget_Utility_BillsNull Then
                mblAppsTmp.SetEntry(533, client2row.Budget_Utility_Bills)
            End If

            If Not client2row.IsBudget_Travel_MotorNull Then
                mblAppsTmp.SetEntry(542, client2row.Budget_Travel_Motor)
            End If

            If Not client2row.IsBudget_Telephone_MobileNull Then
                mblAppsTmp.SetEntry(546, client2row.Budget_Telephone_Mobile)
            End If

            If Not client2row.IsBudget_Educational_FeesNull Then
                mblAppsTmp.SetEntry(551, client2row.Budget_Educational_Fees)
            End If

            If Not client2row.IsBudget_MaintenanceNull Then
                mblAppsTmp.SetEntry(552, client2row.Budget_Maintenance)
            End If

            If Not client2row.IsBudget_OtherNull Then
                mblAppsTmp.SetEntry(556, client2row.Budget_Other)
            End If

            If Not client2row.IsBudget_TotalOutgoingsNull Then
                mblAppsTmp.SetEntry(557, client2row.Budget_TotalOutgoings)
            End If

            ' Savings arrive as text from GetDataValue, and Val reads only the leading numeric
            ' part. "2500" gives 2500, "2,500" gives 2, and empty or non-numeric text gives 0.
            mblAppsTmp.SetEntry(555, Val(cd.GetDataValue("Budget_Savings"))) ' Budget_SavingsnVal

            ' Entry 558 can be written twice. With the Pink CD version and a non-empty
            ' SpecifiedBudget, the sales value below overwrites this one because it runs later; an
            ' empty SpecifiedBudget keeps this value.
            If Not client2row.IsBudget_NewMortgageNull Then
                mblAppsTmp.SetEntry(558, client2row.Budget_NewMortgage) ' BudgetRegularSavings
            End If

            'setting the budget using the sales related data.
            If cd.SystemData.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.Pink Then
                If cd.GetSalesRelatedValue("SpecifiedBudget").Length > 0 Then
                    mblAppsTmp.SetEntry(558, cd.GetSalesRelatedDecimal("SpecifiedBudget"))
                End If
            End If

            'setting client1 data
            Dim Date1 As Nullable(Of DateTime)
            Dim PresentAddress1 As Address
            Dim PresentAddress_DateMoved1 As Nullable(Of DateTime)
            Dim RetirementAge1 As Nullable(Of Integer)
            Dim EmployerAddress1 As Address
            Dim EmployerStartDate1 As Nullable(Of DateTime)
            Dim DoctorAddress1 As Address
            Dim RentAmount1 As Nullable(Of Integer)
            Dim TotalNetIncomePerMonth1 As Nullable(Of Integer)
            Dim YearLastNet1 As Nullable(Of Integer)
            Dim Year2Net1 As Nullable(Of Integer)
            Dim Year3Net1 As Nullable(Of Integer)
            Dim clientPreviousAddress1 As List(Of ClientDataSet.ClientAddressRow)

            ' These Nullable locals stay without a value when the row field is null.
            ' SetApplicantData then skips the matching entry instead of sending a default date or
            ' 0.
            If Not ClientRow.IsDOB_1Null Then
                Date1 = ClientRow.DOB_1
            End If
            PresentAddress1 = New Address
            PresentAddress1.Line1 = ClientRow.PresentAddress_Line1_1
            PresentAddress1.Line2 = ClientRow.PresentAddress_Line2_1
            PresentAddress1.Line3 = ClientRow.PresentAddress_Line3_1
            PresentAddress1.Line4 = ClientRow.PresentAddress_Line4_1
            PresentAddress1.Postcode = ClientRow.PresentAddress_PostCode_1
            If Not client2row.IsPresentAddress_DateMoved_1Null Then
                PresentAddress_DateMoved1 = client2row.PresentAddress_DateMoved_1
            End If
            If Not client2row.IsRetirementAge1Null Then
                RetirementAge1 = client2row.RetirementAge1
            End If
            EmployerAddress1 = New Address
            EmployerAddress1.Line1 = ClientRow.EmployerAddress_Line1_1
            EmployerAddress1.Line2 = ClientRow.EmployerAddress_Line2_1
            EmployerAddress1.Line3 = ClientRow.EmployerAddress_Line3_1
            EmployerAddress1.Line4 = ClientRow.EmployerAddress_Line4_1
            EmployerAddress1.Postcode = ClientRow.EmployerAddress_PostCode_1
            If Not client2row.IsEmployerStartDate_1Null Then
                EmployerStartDate1 = client2row.EmployerStartDate_1
            End If
            DoctorAddress1 = New Address
            DoctorAddress1.Line1 = ClientRow.DoctorAddress_Line1_1
            DoctorAddress1.Line2 = ClientRow.DoctorAddress_Line2_1
            DoctorAddress1.Line3 = ClientRow.DoctorAddress_Line3_1
            DoctorAddress1.Line4 = ClientRow.DoctorAddress_Line4_1
            If Not client2row.IsRentAmount_1Null Then
                RentAmount1 = client2row.RentAmount_1
            End If
            If Not client2row.IsTotalNetIncomePerMonthNull Then
                TotalNetIncomePerMonth1 = client2row.TotalNetIncomePerMonth
            End If
            If Not client2row.IsseYearLastNetNull Then
                YearLastNet1 = client2row.seYearLastNet
            End If
            If Not client2row.IsseYear2NetNull Then
                Year2Net1 = client2row.seYear2Net
            End If
            If Not client2row.IsseYear3NetNull Then
                Year3Net1 = client2row.seYear3Net
            End If
            ' Previous addresses are fetched only when the ClientAddress table has rows. Otherwise
            ' Nothing is passed and SetApplicantData skips every previous-address entry.
            If cd.DB.ClientAddress.Rows.Count > 0 Then
                clientPreviousAddress1 = cd.GetAddressList(crmDBA.AddressTypes.Previous_Address, crmDBA.Applicant.App1)
            Else
                clientPreviousAddress1 = Nothing
            End If

            'setting client2 data
            Dim Date2_2 As Nullable(Of DateTime)
            Dim PresentAddress_2 As Address
            Dim PresentAddress_DateMoved_2 As Nullable(Of DateTime)
            Dim RetirementAge2 As Nullable(Of Integer)
            Dim EmployerAddress_2 As Address
            Dim EmployerStartDate_2 As Nullable(Of DateTime)
            Dim DoctorAddress_2 As Address
            Dim RentAmount_2 As Nullable(Of Integer)
            Dim TotalNetIncomePerMonth_2 As Nullable(Of Integer)
            Dim YearLastNet_2 As Nullable(Of Integer)
            Dim Year2Net_2 As Nullable(Of Integer)
            Dim Year3Net_2 As Nullable(Of Integer)
            Dim clientPreviousAddress2 As List(Of ClientDataSet.ClientAddressRow)

            If Not ClientRow.IsDOB_2Null Then
                Date2_2 = ClientRow.DOB_2
            End If
            PresentAddress_2 = New Address
            PresentAddress_2.Line1 = ClientRow.PresentAddress_Line1_2
            PresentAddress_2.Line2 = ClientRow.PresentAddress_Line2_2
            PresentAddress_2.Line3 = ClientRow.PresentAddress_Line3_2
            PresentAddress_2.Line4 = ClientRow.PresentAddress_Line4_2
            PresentAddress_2.Postcode = ClientRow.PresentAddress_PostCode_2
            If Not client2row.IsPresentAddress_DateMoved_2Null Then
                PresentAddress_DateMoved_2 = client2row.PresentAddress_DateMoved_2
            End If
            If Not client2row.IsRetirementAge2Null Then
                RetirementAge2 = client2row.RetirementAge2
            End If

            EmployerAddress_2 = New Address
            EmployerAddress_2.Line1 = ClientRow.EmployerAddress_Line1_2
            EmployerAddress_2.Line2 = ClientRow.EmployerAddress_Line2_2
            EmployerAddress_2.Line3 = ClientRow.EmployerAddress_Line3_2
            EmployerAddress_2.Line4 = ClientRow.EmployerAddress_Line4_2
            EmployerAddress_2.Postcode = ClientRow.EmployerAddress_PostCode_2
            If Not client2row.IsEmployerStartDate_2Null Then
                EmployerStartDate_2 = client2row.EmployerStartDate_2
            End If
            DoctorAddress_2 = New Address
            DoctorAddress_2.Line1 = ClientRow.DoctorAddress_Line1_2
            DoctorAddress_2.Line2 = ClientRow.DoctorAddress_Line2_2
            DoctorAddress_2.Line3 = ClientRow.DoctorAddress_Line3_2
            DoctorAddress_2.Line4 = ClientRow.DoctorAddress_Line4_2
            If Not client2row.IsRentAmount_2Null Then
                RentAmount_2 = client2row.RentAmount_2
            End If
            If Not client2row.IsTotalNetIncomePerMonth_2Null Then
                TotalNetIncomePerMonth_2 = client2row.TotalNetIncomePerMonth_2
            End If
            If Not client2row.IsseYearLastNet_2Null Then
                YearLastNet_2 = client2row.seYearLastNet_2
            End If
            If Not client2row.IsseYear2Net_2Null Then
                Year2Net_2 = client2row.seYear2Net_2
            End If
            If Not client2row.IsseYear3Net_2Null Then
                Year3Net_2 = client2row.seYear3Net_2
            End If
            If cd.DB.ClientAddress.Rows.Count > 0 Then
                clientPreviousAddress2 = cd.GetAddressList(crmDBA.AddressTypes.Previous_Address, crmDBA.Applicant.App2)
            Else
                clientPreviousAddress2 = Nothing
            End If

            ' First writes applicant 1 into the App1 entries, and Joint also writes applicant 2
            ' into the App2 entries. Second writes applicant 2's data into the App1 entries. Any
            ' other option writes no applicant entries. SexSmoke is passed unchanged in every
            ' case, so it still carries both applicants' bits.
            If MortgageInfo.Applicant = SourcingApplicantOption.First OrElse MortgageInfo.Applicant = SourcingApplicantOption.Joint Then
                ' set applicant 1
                SetApplicantData(Applicant.App1, ClientRow.Salutation, _
                                ClientRow.Title_1, ClientRow.Surname_1, ClientRow.FirstName_1, _
                                ClientRow.MiddleName_1, Date1, Income1, SexSmoke, ClientRow.Occupation_1, _
                                ClientRow.Employment_Status_1, PresentAddress1, PresentAddress_DateMoved1, _
                                ClientRow.Home_Tel_No_1, ClientRow.Work_Tel_No_1, ClientRow.Mobile_Tel_No_1, _
                                ClientRow.MaritalStatus_1, ClientRow.National_InsuranceNo_1, _
                                ClientRow.PreviousSurname_1, ClientRow.Nationality_1, ClientRow.Email_1, _
                                RetirementAge1, ConvertToMblResidentialStatus(client2row.ResidentialStatus_1), _
                                ClientRow.EmployerName_1, EmployerAddress1, EmployerStartDate1, _
                                client2row.PreviousEmployerName_1, DoctorAddress1, RentAmount1, _
                                TotalNetIncomePerMonth1, YearLastNet1, Year2Net1, Year3Net1, clientPreviousAddress1)

                If MortgageInfo.Applicant = SourcingApplicantOption.Joint Then
                    'set applicant 2
                    SetApplicantData(Applicant.App2, ClientRow.Salutation, _
                                     ClientRow.Title_2, ClientRow.Surname_2, ClientRow.FirstName_2, _
                                     ClientRow.MiddleName_2, Date2_2, Income2, SexSmoke, ClientRow.Occupation_2, _
                                     ClientRow.Employment_Status_2, PresentAddress_2, PresentAddress_DateMoved_2, _
                                     ClientRow.Home_Tel_No_2, ClientRow.Work_Tel_No_2, ClientRow.Mobile_Tel_No_2, _
                                     ClientRow.MaritalStatus_2, ClientRow.National_InsuranceNo_2, _
                                     ClientRow.PreviousSurname_2, ClientRow.Nationality_2, ClientRow.Email_2, _
                                     RetirementAge2, ConvertToMblResidentialStatus(client2row.ResidentialStatus_2), _
                                     ClientRow.EmployerName_2, EmployerAddress_2, EmployerStartDate_2, _
                                     client2row.PreviousEmployerName_2, DoctorAddress_2, RentAmount_2, _
                                     TotalNetIncomePerMonth_2, YearLastNet_2, Year2Net_2, Year3Net_2, clientPreviousAddress2)
                End If
            ElseIf MortgageInfo.Applicant = SourcingApplicantOption.Second Then
                ' set applicant 2 into app1
                SetApplicantData(Applicant.App1, ClientRow.Salutation, _
                                ClientRow.Title_2, ClientRow.Surname_2, ClientRow.FirstName_2, _
                                ClientRow.MiddleName_2, Date2_2, Income2, SexSmoke, ClientRow.Occupation_2, _
                                ClientRow.Employment_Status_2, PresentAddress_2, PresentAddress_DateMoved_2, _
                                ClientRow.Home_Tel_No_2, ClientRow.Work_Tel_No_2, ClientRow.Mobile_Tel_No_2, _
                                ClientRow.MaritalStatus_2, ClientRow.National_InsuranceNo_2, _
                                ClientRow.PreviousSurname_2, ClientRow.Nationality_2, ClientRow.Email_2, _
                                RetirementAge2, ConvertToMblResidentialStatus(client2row.ResidentialStatus_2), _
                                ClientRow.EmployerName_2, EmployerAddress_2, EmployerStartDate_2, _
                                client2row.PreviousEmployerName_2, DoctorAddress_2, RentAmount_2, _
                                TotalNetIncomePerMonth_2, YearLastNet_2, Year2Net_2, Year3Net_2, clientPreviousAddress2)
            End If
            ClientRow = Nothing

            ' ffRow is the mortgage fact-find row, whose preference answers become the two bit
            ' masks below.
            Dim ffRow As ClientDataSet.ffMortgageRow = cd.MortgageFactFindRow() 'mortgageinfo

            Dim Selection As Integer = 0
            ' FixCosts assigns 2 and Discount adds 16, so "Yes" to both gives 18, and the
            ' comparison ignores case. Entry 37 is written only when at least one is set;
            ' otherwise it keeps the value NewApp gave it.
            If Not ffRow.IsPref_FixCostsNull AndAlso String.Compare(ffRow.Pref_FixCosts, "Yes", True) = 0 Then Selection = 2
            If Not ffRow.IsPref_DiscountNull AndAlso String.Compare(ffRow.Pref_Discount, "Yes", True) = 0 Then Selection += 16
            If Selection > 0 Then
                mblAppsTmp.SetEntry(37, Selection)
            End If

            ' Each "Yes" adds its own power of two; for example, cashback and pay-off give 16384 +
            ' 128 = 16512. None of these is 1 or 4, so the later additions SetMortgageInfoData
            ' makes to entry 229 act like setting separate bits.
            Dim ProductSelection As Integer = 0
            If Not ffRow.IsPref_CashbackNull AndAlso String.Compare(ffRow.Pref_Cashback, "Yes", True) = 0 Then ProductSelection += 16384
            If Not ffRow.IsPref_VaryPaymentNull AndAlso String.Compare(ffRow.Pref_VaryPayment, "Yes", True) = 0 Then ProductSelection += 512
            If Not ffRow.IsPref_LinkSavingsNull AndAlso String.Compare(ffRow.Pref_LinkSavings, "Yes", True) = 0 Then ProductSelection += 2048
            If Not ffRow.IsPref_PayOffNull AndAlso String.Compare(ffRow.Pref_PayOff, "Yes", True) = 0 Then ProductSelection += 128
            If Not ffRow.IsPref_MoveHomeTextNull AndAlso String.Compare(ffRow.Pref_MoveHomeText, "Yes", True) = 0 Then ProductSelection += 8192
            If Not ffRow.IsPref_AddFeesNull AndAlso ffRow.Pref_AddFees = "Yes" Then ProductSelection += 16777216

            ' This write replaces the whole of entry 229, so it must come before
            ' SetMortgageInfoData, which reads 229 back and adds the buy-to-let and
            ' further-advance flags. Reversing the two would lose those flags.
            mblAppsTmp.SetEntry(229, ProductSelection)

            ' Passes the shared object in as AppsTemp. SetMortgageInfoData also reads back through
            ' GetEntryAsInteger, which uses the field, so both have to be the same object.
            SetMortgageInfoData(MortgageInfo, mblAppsTmp)
            ffRow = Nothing

            'adding contact data
            Dim contact As ClientDataSet.ContactsRow
            Dim estateAgent As ClientDataSet.ContactsRow
            Dim accountant As ClientDataSet.ContactsRow

            ' An empty reference skips the lookup, and a lookup that gives Nothing writes nothing.
            ' Each contact fills nine consecutive entries plus one separate e-mail entry.
            If MortgageInfo.Solicitor <> "" Then
                contact = cd.getContact(MortgageInfo.Solicitor)
                If Not IsNothing(contact) Then
                    mblAppsTmp.SetEntry(108, contact.Company_Name)
                    mblAppsTmp.SetEntry(109, contact.Address_Line1)
                    mblAppsTmp.SetEntry(110, contact.Address_Line2)
                    mblAppsTmp.SetEntry(111, contact.Address_Line3)
                    mblAppsTmp.SetEntry(112, contact.Address_Line4)
                    mblAppsTmp.SetEntry(113, contact.Post_Code)
                    mblAppsTmp.SetEntry(114, contact.Tel_No)
                    mblAppsTmp.SetEntry(115, contact.Fax)
                    mblAppsTmp.SetEntry(116, contact.Contact_Name)
                    mblAppsTmp.SetEntry(372, contact.Email)
                End If
            End If

            If MortgageInfo.EstateAgent <> "" Then
                estateAgent = cd.getContact(MortgageInfo.EstateAgent)
                If Not IsNothing(estateAgent) Then
                    mblAppsTmp.SetEntry(189, estateAgent.Company_Name)
                    mblAppsTmp.SetEntry(190, estateAgent.Address_Line1)
                    mblAppsTmp.SetEntry(191, estateAgent.Address_Line2)
                    mblAppsTmp.SetEntry(192, estateAgent.Address_Line3)
                    mblAppsTmp.SetEntry(193, estateAgent.Address_Line4)
                    mblAppsTmp.SetEntry(194, estateAgent.Post_Code)
                    mblAppsTmp.SetEntry(195, estateAgent.Tel_No)
                    mblAppsTmp.SetEntry(196, estateAgent.Fax)
                    mblAppsTmp.SetEntry(197, estateAgent.Contact_Name)
                    mblAppsTmp.SetEntry(373, estateAgent.Email)
                End If
            End If

            ' A "Yes" anywhere in either applicant's text sets the 16 bit in 487. The test is
            ' case-sensitive, and both applicants answering yes still sets it only once.
            If Not cd.DB.Client2(0).IsPrev_Credit_issues_1Null() Then
                If cd.DB.Client2(0).Prev_Credit_issues_1.Contains("Yes") Then
                    ' SetMortgageInfoData has already run, so entry 487 may hold 2 from a higher
                    ' lending charge. Or keeps that bit, turning 2 into 18.
                    mblAppsTmp.SetEntry(487, GetEntryAsInteger(487) Or 16) 'Type of mortgage
                End If
            End If

            If Not cd.DB.Client2(0).IsPrev_Credit_issues_2Null() Then
                If cd.DB.Client2(0).Prev_Credit_issues_2.Contains("Yes") Then
                    mblAppsTmp.SetEntry(487, GetEntryAsInteger(487) Or 16) 'Type of mortgage
                End If
            End If


            'adding accountants details
            If cd.DB.Client2(0).AccountantRef <> "" Then
                ' The accountant is written twice with identical values, to entries 135–143 with
                ' 374 and again to 171–179 with 375.
                accountant = cd.getContact(cd.DB.Client2(0).AccountantRef)
                If Not IsNothing(accountant) Then
                    mblAppsTmp.SetEntry(135, accountant.Company_Name)
                    mblAppsTmp.SetEntry(136, accountant.Address_Line1)
                    mblAppsTmp.SetEntry(137, accountant.Address_Line2)
                    mblAppsTmp.SetEntry(138, accountant.Address_Line3)
                    mblAppsTmp.SetEntry(139, accountant.Address_Line4)
                    mblAppsTmp.SetEntry(140, accountant.Post_Code)
                    mblAppsTmp.SetEntry(141, accountant.Tel_No)
                    mblAppsTmp.SetEntry(142, accountant.Fax)
                    mblAppsTmp.SetEntry(143, accountant.Contact_Name)
                    mblAppsTmp.SetEntry(374, accountant.Email)

                    mblAppsTmp.SetEntry(171, accountant.Company_Name)
                    mblAppsTmp.SetEntry(172, accountant.Address_Line1)
                    mblAppsTmp.SetEntry(173, accountant.Address_Line2)
                    mblAppsTmp.SetEntry(174, accountant.Address_Line3)
                    mblAppsTmp.SetEntry(175, accountant.Address_Line4)
                    mblAppsTmp.SetEntry(176, accountant.Post_Code)
                    mblAppsTmp.SetEntry(177, accountant.Tel_No)
                    mblAppsTmp.SetEntry(178, accountant.Fax)
                    mblAppsTmp.SetEntry(179, accountant.Contact_Name)
                    mblAppsTmp.SetEntry(375, accountant.Email)
                End If

            End If

            ' Only the first current mortgage's payment is sent, and with no current mortgages
            ' entry 494 is left alone. GetCurrentMort is called again at each use.
            Dim clientCurrentMortgages As Integer = cd.GetCurrentMort.Length
            If clientCurrentMortgages > 0 Then
                If cd.GetCurrentMort(0).IsPaymentNull = False Then
                    mblAppsTmp.SetEntry(494, cd.GetCurrentMort(0).Payment)
                End If
            End If

            ' In the broker-numbering case the second object saves the application. A save error
            ' is logged, not rethrown, and the result then depends on whether mblClientID is
            ' non-zero after the call.
            If ClientIDOption = ClientIDOptions.CreateNewClientBrokerNextNumber Then
                Try
                    appsTMPCDB.AppsTmpToCDB(mblClientID)
                Catch ex As Exception
                    DataAccess.LogError("Error saving client in MBL")
                End Try

                If mblClientID = 0 Then
                    DataAccess.LogError("Error creating client in MBL, no data will be returned")
                    Return False
                End If
            End If

            ' KeyNextNumber and DontUseClientID skip the save step and reach this True directly.
            Return True
        End Function

    ''' <summary>
    ''' Shared, and reads only MortgageInfo. The bedroom count picks one of 1, 2, 4 or 8 and the
    ''' tenure adds one of 16, 32, 64 or 128. For example, three bedrooms leasehold gives 4 + 32 =
    ''' 36, and one bedroom freehold gives 2 + 16 = 18.
    ''' </summary>
    Private Shared Function GetPropertyFilterPattern(ByRef MortgageInfo As MortgageSourcingInfo) As Integer
        ' Translates the Property Type and Tenure from Enquiry form to a bitwise number that mblMDO will expect #!#!

        Dim sType As Integer = 0
        Select Case MortgageInfo.NumberOfBedrooms
            Case 0
                sType += 1  ' Studio or 1 Bedroom
            Case 1
                sType += 2
            ' Catches every count that is not 0 or 1 and is below 7, so negative counts also give
            ' 4. A count of 7 or more gives 8.
            Case Is < 7
                sType += 4  ' 2+ Bedrooms
            Case Else
                sType += 8  ' Unspecified
        End Select

        ' A tenure outside these four cases adds nothing, leaving only the bedroom bit.
        Select Case MortgageInfo.Tenure
            Case GalnoRix.Intergration.eTenure.Freehold : sType += 16
            Case GalnoRix.Intergration.eTenure.Leasehold : sType += 32
            Case GalnoRix.Intergration.eTenure.CommonHold : sType += 64
            Case GalnoRix.Intergration.eTenure.Unspecified : sType += 128
        End Select

        Return sType
    End Function

    ''' <summary>
    ''' Writes one applicant's details into the entry block for App1 or App2, using different entry
    ''' numbers for the same fields; the App2 branch takes no salutation. A Nullable parameter
    ''' without a value, or a Nothing previous-address list, leaves its entries untouched.
    ''' </summary>
    Private Sub SetApplicantData(ByVal whichApplicant As Applicant, _
                                ByVal Salutation As String, ByVal Title As String, _
                                ByVal Surname As String, ByVal FirstName As String, _
                                ByVal MiddleName As String, ByVal DOB As Nullable(Of DateTime), _
                                ByVal Income As Nullable(Of Integer), ByVal SexSmoke As Nullable(Of Integer), _
                                ByVal Occupation As String, ByVal Employment_Status As String, _
                                ByVal PresentAddress As Address, ByVal PresentAddress_DateMoved As Nullable(Of DateTime), _
                                ByVal Home_Tel_No As String, ByVal Work_Tel_No As String, ByVal Mobile_Tel_No As String, _
                                ByVal MaritalStatus As String, ByVal National_InsuranceNo As String, _
                                ByVal PreviousSurname As String, ByVal Nationality As String, ByVal Email As String, _
                                ByVal RetirementAge As Nullable(Of Integer), ByVal ResidentialStatus As String, _
                                ByVal EmployerName As String, ByVal EmployerAddress As Address, ByVal EmployerStartDate As Nullable(Of DateTime), _
                                ByVal PreviousEmployerName As String, ByVal DoctorAddress As Address, ByVal RentAmount As Nullable(Of Integer), _
                                ByVal TotalNetIncomePerMonth As Nullable(Of Integer), ByVal YearLastNet As Nullable(Of Integer), ByVal Year2Net As Nullable(Of Integer), _
                                ByVal Year3Net As Nullable(Of Integer), ByVal clientPreviousAddress As List(Of ClientDataSet.ClientAddressRow))

        Select Case whichApplicant
            Case Applicant.App1
                mblAppsTmp.SetEntry(22, Salutation)
                mblAppsTmp.SetEntry(3, Title)
                mblAppsTmp.SetEntry(4, Surname)
                mblAppsTmp.SetEntry(5, FirstName)
                ' The full name joins title, first name and surname with single spaces, so an
                ' empty part leaves a leading or doubled space instead of being dropped.
                mblAppsTmp.SetEntry(6, Title & " " & FirstName & " " & Surname)
                mblAppsTmp.SetEntry(5, FirstName)
                mblAppsTmp.SetEntry(503, MiddleName)
                If DOB.HasValue Then mblAppsTmp.SetEntry(7, DOB.Value)
                ' Applicant 1 Income
                If Income.HasValue Then mblAppsTmp.SetEntry(9, Income.Value)
                mblAppsTmp.SetEntry(215, Occupation)
                mblAppsTmp.SetEntry(204, Employment_Status)
                mblAppsTmp.SetEntry(205, Employment_Status)
                'NB mblmrtgAmt = 207 6 control
                mblAppsTmp.SetEntry(23, PresentAddress.Line1)
                mblAppsTmp.SetEntry(24, PresentAddress.Line2)
                mblAppsTmp.SetEntry(25, PresentAddress.Line3)
                mblAppsTmp.SetEntry(26, PresentAddress.Line4)
                mblAppsTmp.SetEntry(27, PresentAddress.Postcode) 'PresentAddress_Postcode_1
                mblAppsTmp.SetEntry(288, PresentAddress.Line1)
                mblAppsTmp.SetEntry(289, PresentAddress.Line2)
                mblAppsTmp.SetEntry(290, PresentAddress.Line3)
                mblAppsTmp.SetEntry(291, PresentAddress.Line4)
                mblAppsTmp.SetEntry(292, PresentAddress.Postcode) 'PresentAddress2_Postcode_1
                If PresentAddress_DateMoved.HasValue Then mblAppsTmp.SetEntry(284, PresentAddress_DateMoved.Value) ' date in which present address was moved into.
                mblAppsTmp.SetEntry(28, Home_Tel_No)
                mblAppsTmp.SetEntry(29, Work_Tel_No)
                mblAppsTmp.SetEntry(30, Mobile_Tel_No)
                mblAppsTmp.SetEntry(342, MaritalStatus)
                mblAppsTmp.SetEntry(198, National_InsuranceNo)
                mblAppsTmp.SetEntry(340, PreviousSurname)
                mblAppsTmp.SetEntry(343, Nationality)
                mblAppsTmp.SetEntry(345, Email)
                If RetirementAge.HasValue Then mblAppsTmp.SetEntry(504, RetirementAge.Value)   'app 1
                mblAppsTmp.SetEntry(491, ResidentialStatus)
                mblAppsTmp.SetEntry(117, EmployerName)
                mblAppsTmp.SetEntry(118, EmployerAddress.Line1)
                mblAppsTmp.SetEntry(119, EmployerAddress.Line2)
                mblAppsTmp.SetEntry(120, EmployerAddress.Line3)
                mblAppsTmp.SetEntry(121, EmployerAddress.Line4)
                mblAppsTmp.SetEntry(122, EmployerAddress.Postcode)
                If EmployerStartDate.HasValue Then mblAppsTmp.SetEntry(346, EmployerStartDate.Value)
                mblAppsTmp.SetEntry(126, PreviousEmployerName) 'EmployerLastName_1
                mblAppsTmp.SetEntry(266, DoctorAddress.Line1)
                mblAppsTmp.SetEntry(267, DoctorAddress.Line2)
                mblAppsTmp.SetEntry(268, DoctorAddress.Line3)
                mblAppsTmp.SetEntry(269, DoctorAddress.Line4)
                mblAppsTmp.SetEntry(270, DoctorAddress.Postcode)
                If RentAmount.HasValue Then mblAppsTmp.SetEntry(495, RentAmount.Value) 'app1 rent a month

                If TotalNetIncomePerMonth.HasValue Then mblAppsTmp.SetEntry(511, TotalNetIncomePerMonth.Value) 'app1 Total Net Income in Country per month payment covers 6 control

                If YearLastNet.HasValue Then mblAppsTmp.SetEntry(500, YearLastNet.Value) 'app1 Last financial yr
                If Year2Net.HasValue Then mblAppsTmp.SetEntry(501, Year2Net.Value) 'App1 2 yrs before last
                If Year3Net.HasValue Then mblAppsTmp.SetEntry(502, Year3Net.Value) 'App1 3 yrs before last

                ' Up to two previous addresses are sent, index 0 and index 1, each into its own
                ' entry block, and later items in the list are ignored. Flat number, house number
                ' and move-in date are checked for null; the other fields are read straight from
                ' the row.
                If Not clientPreviousAddress Is Nothing Then
                    If clientPreviousAddress.Count > 0 Then
                        If Not clientPreviousAddress(0).IsFlatNumberNull Then mblAppsTmp.SetEntry(293, clientPreviousAddress(0).FlatNumber)
                        mblAppsTmp.SetEntry(294, clientPreviousAddress(0).HouseName)
                        If Not clientPreviousAddress(0).IsHouseNumberNull Then mblAppsTmp.SetEntry(295, clientPreviousAddress(0).HouseNumber)
                        mblAppsTmp.SetEntry(296, clientPreviousAddress(0).Street)
                        mblAppsTmp.SetEntry(297, clientPreviousAddress(0).District)
                        mblAppsTmp.SetEntry(298, clientPreviousAddress(0).Town)
                        mblAppsTmp.SetEntry(299, clientPreviousAddress(0).County)
                        mblAppsTmp.SetEntry(300, clientPreviousAddress(0).Postcode)
                        If Not clientPreviousAddress(0).IsDateMovedInNull Then mblAppsTmp.SetEntry(301, clientPreviousAddress(0).DateMovedIn)
                    End If

                    If clientPreviousAddress.Count > 1 Then
                        If Not clientPreviousAddress(1).IsFlatNumberNull Then mblAppsTmp.SetEntry(302, clientPreviousAddress(1).FlatNumber)
                        mblAppsTmp.SetEntry(303, clientPreviousAddress(1).HouseName)
                        If Not clientPreviousAddress(1).IsHouseNumberNull Then mblAppsTmp.SetEntry(304, clientPreviousAddress(1).HouseNumber)
                        mblAppsTmp.SetEntry(305, clientPreviousAddress(1).Street)
                        mblAppsTmp.SetEntry(306, clientPreviousAddress(1).District)
                        mblAppsTmp.SetEntry(307, clientPreviousAddress(1).Town)
                        mblAppsTmp.SetEntry(308, clientPreviousAddress(1).County)
                        mblAppsTmp.SetEntry(309, clientPreviousAddress(1).Postcode)
                        If Not clientPreviousAddress(1).IsDateMovedInNull Then mblAppsTmp.SetEntry(310, clientPreviousAddress(1).DateMovedIn)
                    End If
                End If

            ' Mirrors the App1 branch with its own entry numbers; Occupation goes to 217 here
            ' rather than 215.
            Case Applicant.App2
                mblAppsTmp.SetEntry(12, Title)  'applicant 2
                mblAppsTmp.SetEntry(13, Surname) 'applicant 2
                mblAppsTmp.SetEntry(14, FirstName) 'applicant 2
                mblAppsTmp.SetEntry(15, Title & " " & FirstName & " " & Surname) 'applicant 2
                mblAppsTmp.SetEntry(593, MiddleName)
                If DOB.HasValue Then mblAppsTmp.SetEntry(16, DOB.Value)

                ' Applicant 2 Income
                If Income.HasValue Then mblAppsTmp.SetEntry(18, Income.Value)

                mblAppsTmp.SetEntry(206, PresentAddress.Line1)
                mblAppsTmp.SetEntry(207, PresentAddress.Line2)
                mblAppsTmp.SetEntry(208, PresentAddress.Line3)
                mblAppsTmp.SetEntry(209, PresentAddress.Line4)
                mblAppsTmp.SetEntry(210, PresentAddress.Postcode) 'PresentAddress_Postcode_2
                mblAppsTmp.SetEntry(314, PresentAddress.Line1)
                mblAppsTmp.SetEntry(315, PresentAddress.Line2)
                mblAppsTmp.SetEntry(316, PresentAddress.Line3)
                mblAppsTmp.SetEntry(317, PresentAddress.Line4)
                mblAppsTmp.SetEntry(318, PresentAddress.Postcode) 'PresentAddress2_Postcode_2
                If PresentAddress_DateMoved.HasValue Then mblAppsTmp.SetEntry(319, PresentAddress_DateMoved.Value) 'date moved in present address app 2
                mblAppsTmp.SetEntry(211, Home_Tel_No)
                mblAppsTmp.SetEntry(212, Work_Tel_No)
                mblAppsTmp.SetEntry(213, Mobile_Tel_No)
                mblAppsTmp.SetEntry(353, MaritalStatus)
                mblAppsTmp.SetEntry(201, National_InsuranceNo)
                mblAppsTmp.SetEntry(351, PreviousSurname)
                mblAppsTmp.SetEntry(354, Nationality)
                mblAppsTmp.SetEntry(356, Email)
                mblAppsTmp.SetEntry(217, Occupation)
                If RetirementAge.HasValue Then mblAppsTmp.SetEntry(594, RetirementAge.Value)
                mblAppsTmp.SetEntry(581, ResidentialStatus)
                mblAppsTmp.SetEntry(153, EmployerName)
                mblAppsTmp.SetEntry(154, EmployerAddress.Line1)
                mblAppsTmp.SetEntry(155, EmployerAddress.Line2)
                mblAppsTmp.SetEntry(156, EmployerAddress.Line3)
                mblAppsTmp.SetEntry(157, EmployerAddress.Line4)
                mblAppsTmp.SetEntry(158, EmployerAddress.Postcode)
                If EmployerStartDate.HasValue Then mblAppsTmp.SetEntry(357, EmployerStartDate.Value)

                mblAppsTmp.SetEntry(162, PreviousEmployerName)
                mblAppsTmp.SetEntry(275, DoctorAddress.Line1)
                mblAppsTmp.SetEntry(276, DoctorAddress.Line2)
                mblAppsTmp.SetEntry(277, DoctorAddress.Line3)
                mblAppsTmp.SetEntry(278, DoctorAddress.Line4)
                mblAppsTmp.SetEntry(279, DoctorAddress.Postcode)
                If RentAmount.HasValue Then mblAppsTmp.SetEntry(585, RentAmount.Value) 'app 2 rent amount
                If TotalNetIncomePerMonth.HasValue Then mblAppsTmp.SetEntry(601, TotalNetIncomePerMonth.Value) 'app2 total net income in country per month covers payments 6 control
                If YearLastNet.HasValue Then mblAppsTmp.SetEntry(590, YearLastNet.Value) 'app2 Last financial yr
                If Year2Net.HasValue Then mblAppsTmp.SetEntry(591, Year2Net.Value) 'App2 2 yrs before last
                If Year3Net.HasValue Then mblAppsTmp.SetEntry(592, Year3Net.Value) 'App2 3 yrs before last


                If Not clientPreviousAddress Is Nothing Then
                    If clientPreviousAddress.Count > 0 Then
                        If Not clientPreviousAddress(0).IsFlatNumberNull Then mblAppsTmp.SetEntry(320, clientPreviousAddress(0).FlatNumber)
                        mblAppsTmp.SetEntry(321, clientPreviousAddress(0).HouseName)
                        If Not clientPreviousAddress(0).IsHouseNumberNull Then mblAppsTmp.SetEntry(322, clientPreviousAddress(0).HouseNumber)
                        mblAppsTmp.SetEntry(323, clientPreviousAddress(0).Street)
                        mblAppsTmp.SetEntry(324, clientPreviousAddress(0).District)
                        mblAppsTmp.SetEntry(325, clientPreviousAddress(0).Town)
                        mblAppsTmp.SetEntry(326, clientPreviousAddress(0).County)
                        mblAppsTmp.SetEntry(327, clientPreviousAddress(0).Postcode)
                        If Not clientPreviousAddress(0).IsDateMovedInNull Then mblAppsTmp.SetEntry(328, clientPreviousAddress(0).DateMovedIn)
                    End If

                    If clientPreviousAddress.Count > 1 Then
                        If Not clientPreviousAddress(1).IsFlatNumberNull Then mblAppsTmp.SetEntry(329, clientPreviousAddress(1).FlatNumber)
                        mblAppsTmp.SetEntry(330, clientPreviousAddress(1).HouseName)
                        If Not clientPreviousAddress(1).IsHouseNumberNull Then mblAppsTmp.SetEntry(331, clientPreviousAddress(1).HouseNumber)
                        mblAppsTmp.SetEntry(332, clientPreviousAddress(1).Street)
                        mblAppsTmp.SetEntry(333, clientPreviousAddress(1).District)
                        mblAppsTmp.SetEntry(334, clientPreviousAddress(1).Town)
                        mblAppsTmp.SetEntry(335, clientPreviousAddress(1).County)
                        mblAppsTmp.SetEntry(336, clientPreviousAddress(1).Postcode)
                        If Not clientPreviousAddress(1).IsDateMovedInNull Then mblAppsTmp.SetEntry(337, clientPreviousAddress(1).DateMovedIn)
                    End If
                End If

        End Select

        ' Runs after either branch, so a joint transfer writes entry 21 twice with the same value.
        ' It always has a value, because the only caller passes an Integer.
        If SexSmoke.HasValue Then mblAppsTmp.SetEntry(21, SexSmoke.Value)
    End Sub

    ''' <summary>
    ''' Writes the loan, property and deposit details. It runs after entry 229 holds the preference
    ''' mask and before the credit-issue flags are ORed into 487, adding to both entries through
    ''' GetEntryAsInteger.
    ''' </summary>
    Private Sub SetMortgageInfoData(ByVal MortgageInfo As MortgageSourcingInfo, ByVal AppsTemp As Object)
        Dim bedrooms As Integer
        Dim PropertyTypeOrFilterPattern As Integer

        With MortgageInfo
            AppsTemp.SetEntry(31, .Term) ' PToH8MResult
            AppsTemp.SetEntry(32, .Loan_Amount) ' PToH8MAdvRequired
            AppsTemp.SetEntry(34, .Valuation) ' PToH8MCost

            ' The same filter pattern goes into one of two entries, chosen by property type below.
            PropertyTypeOrFilterPattern = GetPropertyFilterPattern(MortgageInfo)

            ' The same pattern goes to entry 39 for flats and maisonettes, and to entry 38
            ' for every other property type.
            Select Case MortgageInfo.PropertyType
                Case MortgageTypes.PropertyTypes.Flat, MortgageTypes.PropertyTypes.Maisonette
                    AppsTemp.SetEntry(39, PropertyTypeOrFilterPattern) ' PTOHOtherTypes
                Case Else
                    AppsTemp.SetEntry(38, PropertyTypeOrFilterPattern) ' PToHHouseTypes
            End Select

            ' Shared ownership sets &H10 (16) in entry 42 and takes the deposit from the
            ' shared-ownership value. For example, value 90000 and loan 70000 give 20000. This
            ' difference is sent as it is, without the zero floor used in the other branch.
            If .Shared_Ownership Then
                AppsTemp.SetEntry(42, &H10)
                AppsTemp.SetEntry(685, .SharedOwnershipPercentage) ' mblmrtgHold ' shared ownership percentage
                AppsTemp.SetEntry(692, .SharedOwnershipValue) ' mblmrtgShrOwnrVal
                AppsTemp.SetEntry(33, .SharedOwnershipValue - .Loan_Amount) ' PToH8MDepositT
            Else
                AppsTemp.SetEntry(42, 0)
                AppsTemp.SetEntry(685, 0)
                AppsTemp.SetEntry(692, 0)
                ' The deposit is valuation minus loan, floored at 0. Valuation 200000 with loan
                ' 150000 gives 50000, while a loan equal to or above the valuation gives 0.
                If .Loan_Amount < .Valuation Then
                    AppsTemp.SetEntry(33, .Valuation - .Loan_Amount) 'PToH8MDeposit 
                Else
                    AppsTemp.SetEntry(33, 0)
                End If
            End If


            ' Adds to the preference mask written earlier rather than replacing it. Since 1 is not
            ' among the preference bits, 16512 for example becomes 16513.
            If .isBuyToLet Then
                AppsTemp.SetEntry(229, GetEntryAsInteger(229) + &H1) ' PTOHRemortInvestment 'buy to let | second property
            End If
            AppsTemp.SetEntry(40, Get40(.LoanPurpose)) ' Primary_Reason_1  7 control 28 discount 'Mortagepurpose
            ' A further advance is flagged twice: Get40 puts 4 in entry 40, and 4 is added to
            ' entry 229 here.
            If .LoanPurpose = MortgageTypes.LoanPurpose.Further_Advance Then
                AppsTemp.SetEntry(229, 4 + GetEntryAsInteger(229)) 'further advance 4
            End If
            AppsTemp.SetEntry(43, Get43(.Repayment_Method))   ' 50 Repayment 'Mortagagemethod
            AppsTemp.SetEntry(49, .Address_Line1)
            AppsTemp.SetEntry(50, .Address_Line2)
            AppsTemp.SetEntry(51, .Address_Line3)
            AppsTemp.SetEntry(52, .Address_Line4)
            AppsTemp.SetEntry(53, .Address_PostCode)
            AppsTemp.SetEntry(54, .YearHouseBuilt)

            ' Bedrooms are clamped to 0–7 before going to entries 258 and 466, so -2 becomes 0 and
            ' 9 becomes 7. GetPropertyFilterPattern works from the unclamped count instead.
            bedrooms = 0
            If .NumberOfBedrooms < 0 Then
                bedrooms = 0
            ElseIf .NumberOfBedrooms > 7 Then
                bedrooms = 7
            Else
                bedrooms = .NumberOfBedrooms
            End If
            AppsTemp.SetEntry(258, bedrooms)
            AppsTemp.SetEntry(466, bedrooms)

            AppsTemp.SetEntry(470, .Term)
            AppsTemp.SetEntry(471, .InterestOnly_Amount)
            AppsTemp.SetEntry(482, .BuyToLetMonthlyRental)
            AppsTemp.SetEntry(684, .LeaseYears)

            ' Adds 2 to entry 487 before SetAppsTmp ORs the credit-issue flag 16 into the same
            ' entry.
            If .HasHigherLendingCharge Then
                AppsTemp.SetEntry(487, GetEntryAsInteger(487) + 2)
            End If
        End With
    End Sub

    ''' <summary>
    ''' The late-bound result is converted implicitly to Integer on return. An entry never set
    ''' reads back as "" and gives 0.
    ''' </summary>
    Private Function GetEntryAsInteger(ByVal Index As Integer) As Integer
        Dim value As Object = mblAppsTmp.GetEntry(Index)
        If value Is Nothing OrElse value.ToString = "" Then Return 0
        ' Any other value is converted to Integer by late binding, so non-numeric text raises an
        ' InvalidCastException here.
        Return value
    End Function

    ''' <summary>
    ''' Maps the loan purpose for entry 40. The two purchase purposes and a second property give 0,
    ''' remortgage gives 1, further advance gives 4, and any other purpose gives 1.
    ''' </summary>
    Private Function Get40(ByVal Value As MortgageTypes.LoanPurpose) As Integer
        Select Case Value
            Case MortgageTypes.LoanPurpose.Buy_To_Let_Purchase, MortgageTypes.LoanPurpose.First_Time_Buyer, MortgageTypes.LoanPurpose.Second_Property
                Return 0
                '5 Control
            Case MortgageTypes.LoanPurpose.Remortgage
                Return 1
                '6 Control
            Case MortgageTypes.LoanPurpose.Further_Advance
                Return 4
            Case Else
                Return 1
        End Select
    End Function

    ''' <summary>
    ''' Builds the entry-41 mask from both applicants. For each applicant, a "No" to proving income
    ''' sets that applicant's flag (&amp;H100 for the first, &amp;H200000 for the second) in place
    ''' of any employment bit; otherwise the employment status adds its bit. For example, "Self
    ''' Employed" and "Employed" give &amp;H8 + &amp;H2000 = 8200. Equals makes the "No" test
    ''' case-sensitive.
    ''' </summary>
    Private Function Get41(ByVal Client As ClientDataSet.ClientRow, ByVal FFMortgageRow As ClientDataSet.ffMortgageRow) As Integer
        Dim SecondaryEmployed As Integer = 0
        'NO 1
        If Not FFMortgageRow.IsProve_Income_1Null AndAlso FFMortgageRow.Prove_Income_1.Equals("No") Then
            SecondaryEmployed += &H100
        Else
            If Not Client.IsEmployment_Status_1Null Then SecondaryEmployed += GetEntry41App1EmploymentStatusValue(Client.Employment_Status_1)
        End If

        'No 2
        If Not FFMortgageRow.IsProve_Income_2Null AndAlso FFMortgageRow.Prove_Income_2.Equals("No") Then
            SecondaryEmployed += &H200000
        Else
            If Not Client.IsEmployment_Status_2Null Then SecondaryEmployed += GetEntry41App2EmploymentStatusValue(Client.Employment_Status_2)
        End If

        Return SecondaryEmployed
    End Function

    ''' <summary>
    ''' The tests run in this order because "self employed" and "not employed" both contain
    ''' "employed", and checking "employed" first would misread them. Matching is on lower-cased
    ''' text, so case does not matter. Text that matches none of the tests falls off the end and
    ''' returns the Integer default 0.
    ''' </summary>
    Private Function GetEntry41App1EmploymentStatusValue(ByVal value As String) As Integer
        If value.ToLower.Contains("retired") Then
            Return &H80
        ElseIf value.ToLower.Contains("self employed") Then
            Return &H8
        ElseIf value.ToLower.Contains("not employed") Then
            Return 0
        ElseIf value.ToLower.Contains("employed") Then
            Return &H1
        End If
    End Function

    ''' <summary>
    ''' Applies the same tests as for the first applicant, with its own bits: &amp;H100000 for
    ''' retired, &amp;H10000 for self employed and &amp;H2000 for employed. No match, or "not
    ''' employed", gives 0.
    ''' </summary>
    Private Function GetEntry41App2EmploymentStatusValue(ByVal value As String) As Integer
        If value.ToLower.Contains("retired") Then
            Return &H100000
        ElseIf value.ToLower.Contains("self employed") Then
            Return &H10000
        ElseIf value.ToLower.Contains("not employed") Then
            Return 0
        ElseIf value.ToLower.Contains("employed") Then
            Return &H2000
        End If
    End Function

    ''' <summary>
    ''' NotKnown is sent as 100, and any other unlisted method falls through to 0.
    ''' </summary>
    Private Function Get43(ByVal Value As MortgageTypes.RepaymentMethods) As Integer
        Select Case Value
            Case MortgageTypes.RepaymentMethods.Interest_only
                Return 1
            Case MortgageTypes.RepaymentMethods.Part_and_Part
                Return 5
            Case MortgageTypes.RepaymentMethods.Repayment
                Return 0
            Case MortgageTypes.RepaymentMethods.NotKnown
                Return 100
        End Select

        Return 0
    End Function

    ''' <summary>
    ''' Shared; creates its own object and reads entry 377 without calling NewApp, so no instance is
    ''' involved. Returns an empty string when the object cannot be created.
    ''' </summary>
    Public Shared Function GetBrokerSiteRef() As String
        ' returns site given to broker which is stored as advisor
        Dim mblAppsTmp As Object

        Try
            mblAppsTmp = CreateObject("mblAppsTmp.mblApps") ' set the inerface to GalnoRix
        Catch ex As Exception
            Return ""
        End Try

        GetBrokerSiteRef = mblAppsTmp.GetEntry(377)
    End Function

    ''' <summary>
    ''' Takes the next client number from the first source that has one. A non-empty ClientID
    ''' setting under TheKey\MBLMTE is used once and then cleared. Otherwise the number stored under
    ''' the registry key is used, and with neither, 8000 is the base. The base plus one is saved
    ''' back to the key and returned. For example, stored "8123" gives 8124, nothing stored gives
    ''' 8001, and a pending setting of "500" gives 501 and empties the setting.
    ''' </summary>
    Private Function GetNextClientID() As Integer
        ' When the key itself is missing, GetValue gives Nothing, which VB's = treats as equal to
        ' "", so that case also falls to the 8000 base. A non-numeric stored value fails when
        ' converted to Integer.
        Dim ref As String = My.Computer.Registry.GetValue(MTEClientRegKeyName, "mteClientID", "")

        If Not GetSetting("TheKey", "MBLMTE", "ClientID", "") = "" Then
            GetNextClientID = Val(GetSetting("TheKey", "MBLMTE", "ClientID", ""))
            SaveSetting("TheKey", "MBLMTE", "ClientID", "")
        ElseIf (ref = "") Then
            GetNextClientID = 8000

        Else
            GetNextClientID = ref
        End If

        GetNextClientID += 1

        ' The number is written back before returning, so the next call continues from it even if
        ' the caller's later steps fail.
        My.Computer.Registry.SetValue(MTEClientRegKeyName, "mteClientID", GetNextClientID.ToString)

        Return GetNextClientID
    End Function

#Region " Convert Functions "

    ''' <summary>
    ''' Lower-cases the input before matching, so "Owner" and "OWNER" both give "Owner occupier".
    ''' Any other text, including an empty string, gives an empty string.
    ''' </summary>
    Private Function ConvertToMblResidentialStatus(ByVal input As String) As String
        Select Case input.ToLower
            Case "owner"
                Return "Owner occupier"
            Case "tenant"
                Return "Private tenant"
            Case "living with parents"
                Return "Living with parents"
            Case Else
                Return ""
        End Select
    End Function

#End Region
End Class
End Namespace
