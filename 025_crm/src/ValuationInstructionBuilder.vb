' Builds a valuation instruction from the records held on the wizard data and then writes it to an
' XML file. Build creates a new Instruction, wraps it in a KeyValuationInstructionWizardData and
' stores that on Data.KeyInstruction, replacing any earlier one. The fields are filled from the
' product, mortgage, property, current user and client records, and the fee is looked up from the
' user's valuation type table. Lender and property manager parties get only empty values. The
' packager and return parties use fixed firm identifiers plus the current user's details, and the
' borrowers come from the client record. The whole wrapper is then serialized to data.xml in the
' temp folder, and any error there is shown to the user instead of being thrown.
Option Explicit On 

Imports System.Xml.Serialization
Imports System.IO
Imports crmDBA.VEx

Public Class ValuationInstructionBuilder

    ''' <summary>
    ''' Data.ProductRec, MortgageRec, ffPropertyRec, UserRec and ClientRec are all dereferenced with
    ''' no checks, so every one must be populated before the call. Each call builds a fresh
    ''' instruction and overwrites the same output file.
    ''' </summary>
    Public Shared Sub Build(ByVal Data As ValuationInstructionWizardData)
        ' create a new instruction
        Data.KeyInstruction = New KeyValuationInstructionWizardData(New Instruction)


        ' Everything below the next With level is set through nested With blocks, so a leading dot
        ' always refers to the innermost object being built at that point.
        With Data.KeyInstruction.Instruction

            .InstructionRef = Data.ProductRec.ID
            .InstructionRef1 = Data.ProductRec.ClientRef
            .InstructionRef2 = Data.ProductRec.Advisor
            .InstructionRef3 = Data.ProductRec.CaseReference
            .InstructionDX = "" ' sb 
            ' The source GUID comes from the user's stored values under a fixed key, with a
            ' literal string passed as the second argument.
            .SourceGUID = GlobalApp.User.GetValue("VExInstructionSourceGUID", "HARBOURVIEW")
            ' WhenCreated and InstructionDate each call Now separately, so the two timestamps can
            ' differ by a few ticks.
            .WhenCreated = Now
            ' A newly built instruction starts as Pending on both its ready-to-send flag and its
            ' sent flag.
            .ReadyToSend = Instruction.ReadyToSendStatus.Pending
            .IsSent = Instruction.IsSentStatus.Pending

            .InsertInstruction = New InsertInstruction
            With .InsertInstruction
                .InstructionDate = Now
                .StatusCode = InsertInstructionStatusCode.NEWINSTR
                .ValuationReqd = "" ' sb 

                Dim feeRows As crmDBA.UserData.ValuationTypePropertiesRow() = GlobalApp.User.GetValuationTypePropertiesByValuationTypeAndPropertyValue(Data.MortgageRec.ValuationType, Data.MortgageRec.Loan_Amount)
                If feeRows.Length > 0 Then
                    Data.KeyInstruction.CalculatedValuationFee = Convert.ToDouble(feeRows(0).InstructionFee)
                    .FeePaid = Data.KeyInstruction.CalculatedValuationFee
                End If

                .MortgageType = Data.ProductRec.Basis
                .Tenure = Data.ffPropertyRec.Tenure
                ' LeaseHoldTerm is set only when the property record has lease years, so a record
                ' with that column null leaves the term at its default.
                If Not Data.ffPropertyRec.IsLeaseYearsNull Then .LeaseHoldTerm = Data.ffPropertyRec.LeaseYears
                .MortgageReqd = Data.MortgageRec.Loan_Amount
                ' PurchasePrice and ApproxValue both take the mortgage's Valuation figure.
                .PurchasePrice = Data.MortgageRec.Valuation
                .ApproxValue = Data.MortgageRec.Valuation
                .Currency = "GBP"
                .GroundRent = 0

                .InstructingSource = "PACKAGER" ' sb

                ' The lender section is built in full, but every ID, name, phone, fax and email in
                ' it is an empty string. The property manager section that follows gets the same
                ' treatment.
                .Lender = New Lender
                    With .Lender
                        .Firm = New LenderFirm
                        With .Firm
                            .ID = String.Empty ' na
                            .Contact = New Contact
                            With .Contact
                                .AddPhone(String.Empty, PhoneType.Work)
                                .SetFax(String.Empty, FaxType.Home)
                                .AddEmail(String.Empty)
                            End With
                        End With

                        .Processor = New LenderProcessor
                        With .Processor
                            .ID = String.Empty ' sb
                            .Name = New Name
                            With .Name
                                .Title = String.Empty
                                .ForeName = String.Empty
                                .MiddleNames = String.Empty
                                .LastName = String.Empty
                                .FullName = String.Empty
                            End With

                            .Contact = New Contact
                            With .Contact
                                .AddPhone(String.Empty, PhoneType.Work)
                                .SetFax(String.Empty, FaxType.Home)
                                .AddEmail(String.Empty)
                            End With
                        End With
                    End With

                .PManager = New PManager
                    With .PManager
                        .Firm = New PManagerFirm
                        With .Firm
                            .ID = String.Empty ' sb
                            .Name = String.Empty ' na
                            .Contact = New Contact
                            With .Contact
                                .AddPhone(String.Empty, PhoneType.Work)
                                .SetFax(String.Empty, FaxType.Home)
                                .AddEmail(String.Empty)
                            End With
                        End With

                        .Processor = New PManagerProcessor
                        With .Processor
                            .ID = String.Empty ' sb
                            .Name = New Name
                            With .Name
                                .Title = String.Empty
                                .ForeName = String.Empty
                                .MiddleNames = String.Empty
                                .LastName = String.Empty
                                .FullName = String.Empty
                            End With

                            .Contact = New Contact
                            With .Contact
                                .AddPhone(String.Empty, PhoneType.Work)
                                .SetFax(String.Empty, FaxType.Home)
                                .AddEmail(String.Empty)
                            End With
                        End With
                    End With

                ' The packager firm has a fixed name and ID, and its contact carries the current
                ' user's work phone, mobile, fax and email. The packager processor is named after
                ' the user but gets a blank contact.
                .Packager = New Packager
                    With .Packager
                        .Firm = New PackagerFirm
                        With .Firm
                            .Name = "Brightline" ' sb
                            .ID = "BRIGHTLINE"
                            .Contact = New Contact
                            With .Contact
                                .AddPhone(Data.UserRec.Work_Tel, PhoneType.Work)
                                .AddPhone(Data.UserRec.Mobile_Tel, PhoneType.Mobile)
                                .SetFax(Data.UserRec.Fax, FaxType.Work)
                                .AddEmail(Data.UserRec.Email)
                            End With
                        End With

                        .Processor = New PackagerProcessor
                        With .Processor
                            .ID = "PackagerProcessorID"
                            .Name = New Name
                            With .Name
                                .Title = Data.UserRec.Title ' sb
                                .ForeName = Data.UserRec.Firstname ' may be firstname surname
                                .MiddleNames = ""
                                .LastName = Data.UserRec.Surname
                                ' The name parts are joined with single spaces and no trimming.
                                ' For example, Title "Ms", ForeName "A" and LastName "B" give "Ms
                                ' A B". An empty part still leaves its separating space in the
                                ' result.
                                .FullName = .Title & " " & .ForeName & " " & .LastName
                            End With

                            .Contact = New Contact
                            With .Contact
                                .AddPhone(String.Empty, PhoneType.Work)
                                .SetFax(String.Empty, FaxType.Home)
                                .AddEmail(String.Empty)
                            End With
                        End With
                    End With

                .[New] = New NewProperty
                    With .[New]
                        .Address = New crmDBA.VEx.Address
                        With .Address
                            .HouseName = ""
                            .HouseNumber = "" 
                            .Street = Data.MortgageRec.Address_Line1
                            .Area = Data.MortgageRec.Address_Line2
                            .District = Data.MortgageRec.Address_Line3
                            .City = Data.MortgageRec.Address_Line4
                            .County = ""
                            .PostCode = Data.MortgageRec.Address_PostCode
                            ' Country is emptied only when the postcode field holds exactly the
                            ' text "Non UK". Any other value, including an empty postcode, gives
                            ' "United Kingdom".
                            .Country = IIf(.PostCode = "Non UK", "", "United Kingdom")

                        End With
                    End With

                .Assign = New Assign
                    With .Assign
                        .Firm = New AssignFirm
                        With .Firm
                            .Name = "" ' sb
                        End With
                    End With

                ' The return firm has a fixed name and ID and an address whose fields are all
                ' empty. Its processor is the current user, with the same phones, fax and email as
                ' the packager firm's contact.
                .Return = New ReturnSource
                    With .Return
                        .Firm = New ReturnFirm
                        With .Firm
                            .Name = "Harbourview Systems"
                            ' we only have a firm name not an id we send the return address 
                            .ID = "HARBOURVIEW" ' we supply a unique ID
                            .Address = New crmDBA.VEx.Address
                            With .Address
                                .HouseName = ""
                                .HouseNumber = ""
                                .Street = ""
                                .Area = ""
                                .District = ""
                                .City = ""
                                .County = ""
                                .PostCode = ""
                                .Country = ""
                            End With
                        End With

                        .Processor = New ReturnProcessor
                        With .Processor
                            .Name = New Name
                            With .Name
                                .Title = Data.UserRec.Title ' sb
                                .ForeName = Data.UserRec.Firstname ' may be firstname surname
                                .MiddleNames = ""
                                .LastName = Data.UserRec.Surname
                                .FullName = .Title & " " & .ForeName & " " & .LastName
                            End With

                            .Contact = New Contact
                            With .Contact
                                .AddPhone(Data.UserRec.Work_Tel, PhoneType.Work)
                                .AddPhone(Data.UserRec.Mobile_Tel, PhoneType.Mobile)
                                .SetFax(Data.UserRec.Fax, FaxType.Work)
                                .AddEmail(Data.UserRec.Email)
                            End With
                        End With
                    End With


                .Borrowers = New Borrowers
                    With .Borrowers
                        ' Each name part starts as an empty string and is overwritten only when
                        ' the matching client column is not null, so the FullName concatenation
                        ' never meets a null column.
                        .Name1 = New Name()
                        With .Name1
                            .Title = String.Empty
                            .ForeName = String.Empty
                            .MiddleNames = String.Empty
                            .LastName = String.Empty
                            If Not Data.ClientRec.IsFirstName_1Null Then .ForeName = Data.ClientRec.FirstName_1
                            If Not Data.ClientRec.IsSurname_1Null Then .LastName = Data.ClientRec.Surname_1
                            If Not Data.ClientRec.IsTitle_1Null Then .Title = Data.ClientRec.Title_1
                            If Not Data.ClientRec.IsMiddleName_1Null Then .MiddleNames = Data.ClientRec.MiddleName_1
                            ' The nested Trim calls collapse the gaps left by empty parts. For
                            ' example, Title "", ForeName "A", MiddleNames "" and LastName "B"
                            ' trace as Trim(" B") = "B", then Trim("A B") = "A B", then Trim(" A
                            ' B") = "A B".
                            .FullName = Trim(.Title & " " & Trim(.ForeName & " " & Trim(.MiddleNames & " " & .LastName)))
                        End With

                        ' The second borrower follows the same rules using the _2 columns. If all
                        ' of them are null, Name2 still exists but has an empty FullName.
                        .Name2 = New Name()
                        With .Name2
                            .Title = String.Empty
                            .ForeName = String.Empty
                            .MiddleNames = String.Empty
                            .LastName = String.Empty
                            If Not Data.ClientRec.IsFirstName_2Null Then .ForeName = Data.ClientRec.FirstName_2
                            If Not Data.ClientRec.IsSurname_2Null Then .LastName = Data.ClientRec.Surname_2
                            If Not Data.ClientRec.IsTitle_2Null Then .Title = Data.ClientRec.Title_2
                            If Not Data.ClientRec.IsMiddleName_2Null Then .MiddleNames = Data.ClientRec.MiddleName_2
                            .FullName = Trim(.Title & " " & Trim(.ForeName & " " & Trim(.MiddleNames & " " & .LastName)))
                        End With

                        .Contact = New Contact
                        With .Contact
                            ' spec does not allow a borrower to have a home and work tel - one per borrower - we need to choose the best tel number we have
                            ' choose in priority order
                            ' home 1, home 2, mobile 1, mobile 2, work 1, work 2
                            If Not Data.ClientRec.IsHome_Tel_No_1Null AndAlso Not Data.ClientRec.Home_Tel_No_1 = String.Empty Then
                                ' Borrower 1 contributes at most one phone: home first, then
                                ' mobile, then work. A column counts only when it is neither null
                                ' nor empty. For example, with home null, mobile "" and work set,
                                ' the work number is the one used.
                                .AddPhone(Data.ClientRec.Home_Tel_No_1, PhoneType.Home)
                            ElseIf Not Data.ClientRec.IsMobile_Tel_No_1Null AndAlso Not Data.ClientRec.Mobile_Tel_No_1 = String.Empty Then
                                .AddPhone(Data.ClientRec.Mobile_Tel_No_1, PhoneType.Mobile)
                            ElseIf Not Data.ClientRec.IsWork_Tel_No_1Null AndAlso Not Data.ClientRec.Work_Tel_No_1 = String.Empty Then
                                .AddPhone(Data.ClientRec.Work_Tel_No_1, PhoneType.Work)
                            End If
                            ' Borrower 2 is checked independently in the same home, mobile, work
                            ' order. The contact can therefore end up with zero, one or two
                            ' phones.
                            If Not Data.ClientRec.IsHome_Tel_No_2Null AndAlso Not Data.ClientRec.Home_Tel_No_2 = String.Empty Then
                                .AddPhone(Data.ClientRec.Home_Tel_No_2, PhoneType.Home)
                            ElseIf Not Data.ClientRec.IsMobile_Tel_No_2Null AndAlso Not Data.ClientRec.Mobile_Tel_No_2 = String.Empty Then
                                .AddPhone(Data.ClientRec.Mobile_Tel_No_2, PhoneType.Mobile)
                            ElseIf Not Data.ClientRec.IsWork_Tel_No_2Null AndAlso Not Data.ClientRec.Work_Tel_No_2 = String.Empty Then
                                .AddPhone(Data.ClientRec.Work_Tel_No_2, PhoneType.Work)
                            End If


                            ' Fax_1 and Email_1 are passed exactly as stored. Email_2 is added
                            ' only when it is not an empty string.
                            .SetFax(Data.ClientRec.Fax_1, FaxType.Work)
                            .AddEmail(Data.ClientRec.Email_1)
                            If Not Data.ClientRec.Email_2 = String.Empty Then .AddEmail(Data.ClientRec.Email_2)
                        End With

                        ' The borrower address uses only the client's first present-address set,
                        ' with the same "Non UK" rule for Country.
                        .Address = New crmDBA.VEx.Address
                        With .Address
                            .HouseName = ""
                            .HouseNumber = ""
                            .Street = Data.ClientRec.PresentAddress_Line1_1
                            .Area = Data.ClientRec.PresentAddress_Line2_1
                            .District = Data.ClientRec.PresentAddress_Line3_1
                            .City = Data.ClientRec.PresentAddress_Line4_1
                            .County = ""
                            .PostCode = Data.ClientRec.PresentAddress_PostCode_1
                            .Country = IIf(.PostCode = "Non UK", "", "United Kingdom")
                        End With
                    End With

                ' The access section always carries the same literal name and phone text, whatever
                ' is in the client or mortgage records.
                .Access = New Access
                    With .Access
                        .Name = New Name
                        With .Name
                            .Title = String.Empty
                            .ForeName = String.Empty
                            .MiddleNames = String.Empty
                            .LastName = String.Empty
                            .FullName = "Access contact name"
                        End With

                        .Contact = New Contact
                        With .Contact
                            .AddPhone("Contact Tel No", PhoneType.Home)
                            .SetFax(String.Empty, FaxType.Home)
                            .AddEmail(String.Empty)
                        End With
                    End With
            End With
        End With

        ' The writer is created before the Try, so a failure to open the file propagates to the
        ' caller. Once the file is open, Finally closes it whether serialization succeeds or not.
        Dim writer As New StreamWriter(FileLocations.TempFilePath & "data.xml")
        Try
            ' The serializer is built for the wrapper type, not for Instruction alone, so the
            ' output is the whole KeyValuationInstructionWizardData object assigned above.
            Dim serializer As New XmlSerializer(GetType(KeyValuationInstructionWizardData))
            serializer.Serialize(writer, Data.KeyInstruction)
        Catch ex As Exception
            ' Serialization errors are reported in a message box and swallowed. Build then returns
            ' normally, with Data.KeyInstruction still populated.
            GlobalFunctions.MsgBox(ex.ToString, MsgBoxStyle.Information, "The Key")
        Finally
            writer.Close()
        End Try
    End Sub
End Class
