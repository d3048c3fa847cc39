' Builds a standalone print copy of one client's record, tied to one product, for filling a report
' document. The first Client and Client2 rows are copied into a new ClientDataSet with constraints
' off. Most report-only values are then flattened into extra string columns or into small
' single-row untyped tables: mortgage costs, fact-find notes, insurance special fields, custom
' fields, commitments, system info, and the advisor, current user and administrator user rows.
' Multi-record data such as current mortgages, existing insurance plans, previous addresses and
' commitments becomes newline-separated text blocks, so the document can print each one as a
' single field. Data is read from the DB tables, the current sales record and the user list held
' by the SystemData passed in or created here.
Imports System.Windows.Forms
Imports GalnoRix
Imports ICSharpCode.SharpZipLib
Partial Public Class Client


		''' <summary>
		''' productID selects the product whose accounting entries, product row, mortgage details
		''' and insurance details are printed; everything else comes from the whole client record.
		''' Pass an existing SystemData as us to reuse its user list. When it is omitted or Nothing,
		''' one is created from DBsetting and m_UserData and, because the parameter is ByRef, handed
		''' back to a caller that passed a variable.
		''' </summary>
		Public Function getDataSetForPrint( _
				ByVal productID As String, _
				Optional ByRef us As SystemData = Nothing) As DataSet
			Dim clientDS As ClientDataSet
            If us Is Nothing Then us = New SystemData(DBsetting, m_UserData)


			clientDS = New ClientDataSet()
			' Constraints are off so that single rows can be imported, and columns added to typed
			' tables, without their related rows being present and without key checks on each
			' change.
			clientDS.EnforceConstraints = False
			' DB.Client and DB.Client2 must each hold at least one row, since Rows(0) throws on an
			' empty table; only that first row of each is copied.
			clientDS.Client.ImportRow(DB.Client.Rows(0))
			clientDS.Client2.ImportRow(DB.Client2.Rows(0))

			'Add fact find specific columns to client table Client_1 *************************************************************************************

			Dim clientR As ClientDataSet.ClientRow = clientDS.Client(0)
			'current age 1
			clientDS.Client.Columns.Add(New DataColumn("Current_Age_1", GetType(System.Int32)))
			' Current age is derived as next-birthday age minus one, e.g. AgeNext_1 = 41 gives 41
			' - 1 = 40; a null AgeNext leaves the new column DBNull.
			If Not clientR.IsAgeNext_1Null Then
				clientR("Current_Age_1") = clientR.AgeNext_1 - 1
			End If
			'current age 2
			clientDS.Client.Columns.Add(New DataColumn("Current_Age_2", GetType(System.Int32)))
			If Not clientR.IsAgeNext_2Null Then
				clientR("Current_Age_2") = clientR.AgeNext_2 - 1
			End If

			'combined present address
			clientDS.Client.Columns.Add(New DataColumn("PresentAddress_1", GetType(System.String)))
			' Address parts are joined with line breaks and blank parts are skipped, so no empty
			' lines appear, and the postcode gets no trailing break. For example Line1 = A, Line2
			' empty, Line3 = B and postcode P give A, B and P on three lines.
			Dim combAddress As String = String.Empty
			If clientR.PresentAddress_Line1_1 <> "" Then combAddress &= clientR.PresentAddress_Line1_1 & ControlChars.NewLine
			If clientR.PresentAddress_Line2_1 <> "" Then combAddress &= clientR.PresentAddress_Line2_1 & ControlChars.NewLine
			If clientR.PresentAddress_Line3_1 <> "" Then combAddress &= clientR.PresentAddress_Line3_1 & ControlChars.NewLine
			If clientR.PresentAddress_Line4_1 <> "" Then combAddress &= clientR.PresentAddress_Line4_1 & ControlChars.NewLine
			If clientR.PresentAddress_PostCode_1 <> "" Then combAddress &= clientR.PresentAddress_PostCode_1
			clientR("PresentAddress_1") = combAddress

			' The second applicant's present address uses the same joining rule, reading the _2
			' fields.
			clientDS.Client.Columns.Add(New DataColumn("PresentAddress_2", GetType(System.String)))
			combAddress = String.Empty
            If clientR.PresentAddress_Line1_2 <> "" Then combAddress &= clientR.PresentAddress_Line1_2 & ControlChars.NewLine
            If clientR.PresentAddress_Line2_2 <> "" Then combAddress &= clientR.PresentAddress_Line2_2 & ControlChars.NewLine
            If clientR.PresentAddress_Line3_2 <> "" Then combAddress &= clientR.PresentAddress_Line3_2 & ControlChars.NewLine
            If clientR.PresentAddress_Line4_2 <> "" Then combAddress &= clientR.PresentAddress_Line4_2 & ControlChars.NewLine
            If clientR.PresentAddress_PostCode_2 <> "" Then combAddress &= clientR.PresentAddress_PostCode_2
            clientR("PresentAddress_2") = combAddress

            '	'add current mortgage fields to Client table rather than creating a child table
            Dim i As Integer = 1
            ' cmHolder collects one text block per current mortgage, each ending in a blank line,
            ' and is later stored in the Current_Mortgages column; with no current mortgages it
            ' stays empty.
            Dim cmHolder As String = String.Empty
            For Each cMort As ClientDataSet.ClientProductsRow In GetCurrentMort()
                ' Details come from the MortgageDetails row keyed by this client and the product
                ' row's ID, so each current mortgage product is expected to have a matching
                ' details row.
                Dim cMortDet As ClientDataSet.MortgageDetailsRow = DB.MortgageDetails.FindByClientRefID(ClientRef, cMort.ID)
                cmHolder &= "Lender : "
                If Not cMort.IsProviderNull Then
                    cmHolder &= cMort.Provider
                Else
                    cmHolder &= "unspecified"
                End If
                cmHolder &= ", Client(s) : "
                If Not cMort.IsHolderNull Then
                    cmHolder &= cMort.Holder
                Else
                    cmHolder &= "unspecified"
                End If
                cmHolder &= ControlChars.NewLine
                If Not String.IsNullOrEmpty(cMortDet.Address_Line1) Then
                    cmHolder &= "Address : " & cMortDet.Address_Line1 & ", " & cMortDet.Address_PostCode & ControlChars.NewLine
                End If
                ' Loan amount and valuation share one line, both in the current culture's currency
                ' format.
                If Not cMortDet.IsLoan_AmountNull Then
                    cmHolder &= "Loan Amount : " & cMortDet.Loan_Amount.ToString("c")
                End If
                If Not cMortDet.IsValuationNull Then
                    cmHolder &= ", Valuation : " & cMortDet.Valuation.ToString("c") & ControlChars.NewLine
                End If
                If Not cMortDet.IsTermNull Then
                    cmHolder &= "Term : " & cMortDet.Term.ToString & " years " & ControlChars.NewLine
                End If
                If Not cMort.IsPaymentNull Then
                    cmHolder &= "Payment : " & cMort.Payment.ToString("c") & ControlChars.NewLine
                End If
                If Not cMort.IsEffective_DateNull Then
                    cmHolder &= "Start Date : " & CStr(cMort.Effective_Date) & ControlChars.NewLine
                End If
                If Not cMort.IsEndDateNull Then
                    cmHolder &= "End Date : " & CStr(cMort.EndDate) & ControlChars.NewLine
                End If
                If Not cMortDet.IsPortableNull Then
                    cmHolder &= "Portable : " & cMortDet.Portable.ToString & ControlChars.NewLine
                End If
                If Not cMortDet.IsCurrentRateNull Then
                    ' The rate format "#.00" always shows two decimals but no leading zero: 4.5
                    ' prints as 4.50% and 0.75 as .75%.
                    cmHolder &= "Current Rate : " & cMortDet.CurrentRate.ToString("#.00") & "%"
                    If Not cMortDet.IsRateTypeNull Then
                        cmHolder &= ", " & cMortDet.RateType
                    End If
                    cmHolder &= ControlChars.NewLine
                End If
                If Not cMortDet.IsRepayment_MethodNull Then
                    cmHolder &= "Repayment Method : " & cMortDet.Repayment_Method & ControlChars.NewLine
                End If
                If Not cMortDet.IsERP_ApplicableNull Then
                    cmHolder &= "ERP : " & cMortDet.ERP_Applicable.ToString
                    ' Early repayment details and the prepared-to-pay answer are appended only
                    ' when ERP_Applicable is exactly "Yes"; any other value prints just the ERP
                    ' value itself.
                    If cMortDet.ERP_Applicable = "Yes" Then
                        If Not cMortDet.IsERP_DetailsNull Then
                            cmHolder &= ", " & cMortDet.ERP_Details
                        End If
                        cmHolder &= ", Prepared to pay? " & cMortDet.ERP_Prepared_To_Pay
                    End If
                End If
                cmHolder &= ControlChars.NewLine & ControlChars.NewLine
                ' The first mortgage is passed to AddCurrentMortgage twice, at index 0 and at
                ' index 1, so slots 0 and 1 carry the same mortgage; later mortgages go to 2, 3
                ' and so on as i advances.
                If i = 1 Then
                    AddCurrentMortgage(clientDS, 0, cMort, cMortDet)
                End If
                AddCurrentMortgage(clientDS, i, cMort, cMortDet)
                i += 1
            Next


			clientDS.Client.Columns.Add(New DataColumn("Current_Mortgages", GetType(System.String)))
			clientDS.Client(0)("Current_Mortgages") = cmHolder


			' MortgageCosts is a one-row table with one Double column per accounting entry of the
			' selected product, each column named by its TransType. Credit takes priority over
			' debit, and an entry with neither stays DBNull. Two entries with the same TransType
			' would make Columns.Add throw DuplicateNameException.
			Dim mcTableAll As New DataTable("MortgageCosts")
			Dim mcRow As DataRow = mcTableAll.NewRow
			For Each cPA As ClientDataSet.ClientProductAccRow In DB.ClientProductAcc.Rows
				If cPA.ProductID = productID Then
					Dim myCol As New DataColumn(cPA.TransType, GetType(System.Double))
					mcTableAll.Columns.Add(myCol)
					If Not cPA.IsCreditAmountNull Then
						mcRow(myCol) = cPA.CreditAmount
					ElseIf Not cPA.IsDebitAmountNull Then
						mcRow(myCol) = cPA.DebitAmount
					End If

				End If
			Next
			mcTableAll.Rows.Add(mcRow)
			clientDS.Tables.Add(mcTableAll)

			'We *do not* add or modify the Client data elements in clientDS.Client or clientDS.Client2 for admin fields or
			'anything that the user has entered into the fact find though the view or dataset interface. These fields can
			'simply be ignored or deleted in the document if you do not wish them to be printed in the final report.
			'changed to add the whole row in order to get the addional data into the document

			'Add SalesInfo fields to ClientDS
			If DB.SalesInfo.Rows.Count > 0 Then
				' The current sales record row is copied only when DB holds at least one SalesInfo
				' row.
				clientDS.SalesInfo.ImportRow(CurrentSalesInfoRow)
			End If

			'Add Mortgage SalesInfo fields to ClientDS
			clientDS.ffMortgage.Columns.Add("LTV", GetType(Decimal))
			' The LTV column is added before this check, so it exists even when no mortgage
			' fact-find row is present.
			If DB.ffMortgage.Rows.Count > 0 Then
				clientDS.ffMortgage.ImportRow(MortgageFactFindRow)
				Dim mortFFR As ClientDataSet.ffMortgageRow = MortgageFactFindRow()
				' AdditionalBorrowing is set on the row returned by MortgageFactFindRow: Yes for
				' an amount above zero, No for zero or less. A null amount leaves it unchanged.
				If Not mortFFR.IsAdditionalBorrowingAmountNull Then
					If mortFFR.AdditionalBorrowingAmount > 0 Then
						mortFFR("AdditionalBorrowing") = "Yes"
					Else
						mortFFR("AdditionalBorrowing") = "No"
					End If
				End If
				mortFFR = Nothing
                ' Loan-to-value is taken from the first ffMortgage row for this client and current
                ' sale, as loan divided by purchase price times 100 with two decimals: 150000 /
                ' 200000 * 100 gives "75.00". It is written to the first imported ffMortgage row
                ' and stays DBNull when either amount is null.
                Dim mortgageRows() As DataRow = DB.ffMortgage.Select("ClientRef = " & DataAccess.dbS(ClientRef) & " AND SalesInfoUID = " & DataAccess.dbS(CurrentSalesInfoUID))
                If mortgageRows.Length > 0 Then
                    Dim thisMort As ClientDataSet.ffMortgageRow = mortgageRows(0)
                    If Not thisMort.IsLoan_AmountNull AndAlso Not thisMort.IsPurchase_PriceNull Then
                        clientDS.ffMortgage.Rows(0)("LTV") = Format((thisMort.Loan_Amount / thisMort.Purchase_Price) * 100, "#.00")
                    End If
                End If
            End If

            'Adding property specific details to Client table

            If DB.ffProperty.Rows.Count > 0 Then
                clientDS.ffProperty.ImportRow(PropertyFactFindRow)
            End If

            Dim existingPlans As String = String.Empty
            '	'add client notes to clientDS rather than creating a child table
            clientDS.Client(0).Notes = GetNotes(True, True, False, False, False, "none", String.Empty, DB.Client(0).CurrentSalesInfoUID)
            clientDS.Client.Columns.Add("AllNotes", GetType(System.String))
            clientDS.Client(0)("AllNotes") = GetNotes(True, True, True, False, True, String.Empty)

            ' FactFindNotes turns keyed notes into a one-row table with one string column per
            ' distinct NotesRef, limited to notes with no sales record or the current one. Columns
            ' are created in a first pass and filled in a second. When two notes share a NotesRef,
            ' the later one in Select order overwrites the earlier.
            Dim notesTable As New DataTable("FactFindNotes")
            clientDS.Tables.Add(notesTable)
            Dim FFnotes() As ClientDataSet.NotesRow = DB.Notes.Select("NotesRef IS NOT NULL AND (SalesInfoUID IS NULL OR SalesInfoUID = '" & DB.Client(0).CurrentSalesInfoUID & "')")

            For Each row As ClientDataSet.NotesRow In FFnotes
                If notesTable.Columns.Contains(row.NotesRef) = False Then notesTable.Columns.Add(row.NotesRef, GetType(String))
            Next
            Dim fnRow As DataRow = clientDS.Tables("FactFindNotes").NewRow()
            For Each row As ClientDataSet.NotesRow In FFnotes
                fnRow(row.NotesRef) = row.NoteText
            Next
            notesTable.Rows.Add(fnRow)

            '	'add previous address fields to clientDS rather than creating a child table
            For i = 1 To 2
                clientDS.Client.Columns.Add("PreviousAddresses_" & CStr(i), GetType(System.String))
                Dim pAdd As String = ""
                For Each row As ClientDataSet.ClientAddressRow In GetAddressList(AddressTypes.Previous_Address, i)
                    pAdd &= row.Display & ControlChars.NewLine & ControlChars.NewLine
                Next
                clientDS.Client(0)("PreviousAddresses_" & CStr(i)) = pAdd
            Next

            AddAddresses(clientDS)

            '	' Adding Product, Mortgage Details to the dataset. They will only be populated if the CurrentProductID equals
            '	' the ProductID in the parent Client Products row.

            Dim crow As ClientDataSet.ClientProductsRow = DB.ClientProducts.FindByClientRefID(Me.m_ClientRef, productID)
            If Not crow Is Nothing Then
                clientDS.ClientProducts.ImportRow(crow)

                Dim colRes As New DataColumn("CorporateSubmissionStatusDesc", GetType(System.String))
                clientDS.ClientProducts.Columns.Add(colRes)

                ' Status descriptions come from the CorporateSubmissionStatusCode table, matched
                ' by Id to each imported product row's code; with no match the description stays
                ' DBNull. The Using block disposes the fetched data set once the lookups are done.
                Using dsStatus = GetSQLData("Select * from CorporateSubmissionStatusCode")

                    For Each dr As DataRow In clientDS.ClientProducts.Rows
                        Dim statusrows = dsStatus.Tables(0).Select("Id = " & dr("CorporateSubmissionStatusCode"))
                        If statusrows.Length > 0 Then
                            dr("CorporateSubmissionStatusDesc") = statusrows(0)("Description")
                        End If
                    Next


                End Using

                ' Each party reference is passed to AddContactToPrint together with the label it
                ' is printed under.
                AddContactToPrint(crow.ProviderRef, clientDS, "Provider")
                AddContactToPrint(crow.Introducer, clientDS, "Introducer")

                Dim mRow As ClientDataSet.MortgageDetailsRow = DB.MortgageDetails.FindByClientRefID(Me.m_ClientRef, productID)
                ' need to check for null on findby or it crashes if some data is missing
                If Not mRow Is Nothing Then
                    clientDS.MortgageDetails.ImportRow(mRow)
                    ' BenefitEndDate sits on the product row but is copied onto the mortgage
                    ' details row, so it is printed only when mortgage details exist for this
                    ' product.
                    Dim colBenPeriod As New DataColumn("BenefitEndDate", GetType(DateTime))
                    clientDS.MortgageDetails.Columns.Add(colBenPeriod)
                    AddContactToPrint(mRow.Solicitor, clientDS, "Solicitor")
                    AddContactToPrint(mRow.Surveyor, clientDS, "Surveyor")
                    AddContactToPrint(mRow.Estate_Agent, clientDS, "Estate_Agent")
                    AddContactToPrint(mRow.Packager, clientDS, "Packager")
					If Not crow.IsBenefitEndDateNull Then clientDS.MortgageDetails(0)(colBenPeriod) = crow.BenefitEndDate
                End If

                Dim iRow As ClientDataSet.InsuranceDetailsRow = DB.InsuranceDetails.FindByClientRefID(Me.m_ClientRef, productID)
                If Not iRow Is Nothing Then clientDS.InsuranceDetails.ImportRow(iRow)
			else
				AddContactToPrint(clientDS.Client(0).Introducer, clientDS, "Introducer")

			End If

			'	'Add advisor information
			If Not crow Is Nothing Then
				' The Advisor table clones the Users schema and holds the single user whose
				' UserRef matches the product's advisor, or the client's advisor when no product
				' row exists. With no match it is an empty table.
				Dim advTable As DataTable = us.db.Users.Clone
				If us.db.Users.Select("[UserRef] = " & DataAccess.dbS(crow.Advisor)).Length > 0 Then advTable.ImportRow(us.db.Users.Select("[UserRef] = " & DataAccess.dbS(crow.Advisor))(0))
				advTable.TableName = "Advisor"
				clientDS.Tables.Add(advTable)
				advTable = Nothing
			Else
                Dim advTable As DataTable = us.db.Users.Clone
                If us.db.Users.Select("[UserRef] = " & DataAccess.dbS(clientDS.Client(0).Advisor)).Length > 0 Then advTable.ImportRow(us.db.Users.Select("[UserRef] = " & DataAccess.dbS(clientDS.Client(0).Advisor))(0))
                advTable.TableName = "Advisor"
                clientDS.Tables.Add(advTable)
                advTable = Nothing
            End If

			'The below section is concerned with right hand side info in the Protection Publication
            For Each cRow2 As ClientDataSet.ClientProductsRow In DB.ClientProducts.Select("", "", DataViewRowState.CurrentRows)
                If DB.ffExistingProducts.Select("Clientref = " & DataAccess.dbS(ClientRef) & " and SaleID = " & DataAccess.dbS(CurrentSalesInfoUID) & " and ProductID = " & DataAccess.dbS(cRow2.ID)).Length > 0 And cRow2.Type = "Insurance" And (cRow2.Status = "In force" Or cRow2.Status = "Current") Then
                    existingPlans &= "Type : "
                    If Not cRow2.IsBasisNull Then
                        existingPlans &= cRow2.Basis
                    Else
						existingPlans &= "unspecified"
					End If
					existingPlans &= ControlChars.NewLine
					existingPlans &= "Provider : "
                    If Not cRow2.IsProviderNull Then
                        existingPlans &= cRow2.Provider
                    Else
                        existingPlans &= "unspecified"
                    End If
                    existingPlans &= ControlChars.NewLine
                    existingPlans &= "Client(s) : "
                    If Not cRow2.IsHolderNull Then
                        existingPlans &= cRow2.Holder
                    Else
                        existingPlans &= "unspecified"
                    End If
                    existingPlans &= ControlChars.NewLine
                    existingPlans &= "Status : "
                    If Not cRow2.IsStatusNull Then
                        existingPlans &= cRow2.Status
                    Else
                        existingPlans &= "unspecified"
                    End If
                    existingPlans &= ControlChars.NewLine

                    If Not cRow2.IsReplaceWithNewNull Then existingPlans &= "Policy will be replaced : " & IIf(cRow2.ReplaceWithNew = True, "Yes", "No") & ControlChars.NewLine
                    ' Amounts print in currency format and dates through CStr, so both follow the
                    ' current culture.
                    If Not cRow2.IsSalesValueNull Then existingPlans &= "Sum Assured/Benefit Amount : " & cRow2.SalesValue.ToString("c") & ControlChars.NewLine
                    If Not cRow2.IsPaymentNull Then existingPlans &= "Premium : " & cRow2.Payment.ToString("c") & ControlChars.NewLine
                    If Not cRow2.IsPayment_FeqNull Then existingPlans &= "Frequency : " & GetFrequencyStringFromLetter(cRow2.Payment_Feq) & ControlChars.NewLine
                    If Not cRow2.IsEffective_DateNull Then existingPlans &= "Start Date : " & CStr(cRow2.Effective_Date) & ControlChars.NewLine
                    If Not cRow2.IsEndDateNull Then existingPlans &= "End Date : " & CStr(cRow2.EndDate) & ControlChars.NewLine

                    existingPlans &= ControlChars.NewLine & ControlChars.NewLine
                End If
            Next

            '	'Add insurance client to clientDS.ffInsurance as Special fields for each product now replace these
            clientDS.Tables.Remove("ffInsurance")
            ' The typed ffInsurance table is replaced by an untyped one-row table built from the
            ' name/value pairs of the current sale, so each special field becomes its own string
            ' column.
            Dim spTable As New DataTable("ffInsurance")
            Dim spRow As DataRow = spTable.NewRow

            For Each f As ClientDataSet.ffInsuranceRow In DB.ffInsurance
                ' RowState is tested first, and AndAlso short-circuits, because reading
                ' SalesInfoUID from a deleted row throws.
                If f.RowState <> DataRowState.Deleted AndAlso f.SalesInfoUID = CurrentSalesInfoUID Then
                    Try
                        ' A repeated FieldName raises DuplicateNameException, which is ignored:
                        ' the column is reused and the later value overwrites the earlier one. Any
                        ' other failure is rethrown.
                        spTable.Columns.Add(f.FieldName)
                    Catch dex As DuplicateNameException
                    Catch ex As Exception
                        Throw ex
                    End Try

                    spRow(f.FieldName) = f.FieldValue
                End If
            Next

            ' Existing Plans is added after the special fields and holds the text built from
            ' existing insurance products.
            spTable.Columns.Add("Existing Plans")
            spRow("Existing Plans") = existingPlans

            spTable.Rows.Add(spRow)

            clientDS.Tables.Add(spTable)
            spRow = Nothing


            ' Each ClientData pair becomes a string column on the copied Client2 row. A FieldName
            ' that repeats, or clashes with an existing Client2 column, makes Columns.Add throw
            ' DuplicateNameException, which is not caught here.
            For Each row As ClientDataSet.ClientDataRow In DB.ClientData
                clientDS.Tables("Client2").Columns.Add(row.FieldName)
                clientDS.Tables("Client2").Rows(0)(row.FieldName) = row.FieldValue
            Next

            Dim c2r As ClientDataSet.Client2Row = clientDS.Tables("Client2").Rows(0)
            '	Budget summary calculations

            With c2r
                ' The budget summary sums both applicants' monthly net income, then subtracts
                ' monthly outgoings: four commitment types from GetCommits, both rents, the typed
                ' budget fields, six free-form values from GetDataValue and each current mortgage
                ' payment. Null fields add nothing. For example, income 3000 and outgoings 2200
                ' give a disposable income of 800, stored as a currency string.
                Dim itemVal As String = String.Empty
                Dim valLeisure As Double = 0
                Dim totalIncome As Double = 0
                Dim totalExpenditure As Double = 0

                If Not .IsTotalNetIncomePerMonthNull Then totalIncome += .TotalNetIncomePerMonth
                If Not .IsTotalNetIncomePerMonth_2Null Then totalIncome += .TotalNetIncomePerMonth_2

                clientDS.Tables("Client2").Columns.Add("Budget_Total_Combined_Income", GetType(System.String))
                c2r("Budget_Total_Combined_Income") = totalIncome.ToString("c")

                'Combine Constnat Fields

                totalExpenditure += GetCommits("HP Agreement") + GetCommits("Loan Agreement") + _
                GetCommits("Credit/Store Card") + GetCommits("Child Maintenance")

                If Not .IsRentAmount_1Null Then totalExpenditure += .RentAmount_1
                If Not .IsRentAmount_2Null Then totalExpenditure += .RentAmount_2

                If Not .IsBudget_Utility_BillsNull Then totalExpenditure += .Budget_Utility_Bills
                If Not .IsBudget_Council_TaxNull Then totalExpenditure += .Budget_Council_Tax
                If Not .IsBudget_Telephone_MobileNull Then totalExpenditure += .Budget_Telephone_Mobile
                If Not .IsBudget_Food_ClothingNull Then totalExpenditure += .Budget_Food_Clothing
                If Not .IsBudget_Travel_MotorNull Then totalExpenditure += .Budget_Travel_Motor
                If Not .IsBudget_Contributions_PensionsNull Then totalExpenditure += .Budget_Contributions_Pensions
                If Not .IsBudget_Educational_FeesNull Then totalExpenditure += .Budget_Educational_Fees
                If Not .IsBudget_OtherNull Then totalExpenditure += .Budget_Other

                ' These values are stored as text, so only ones that parse as Double in the
                ' current culture are added; empty or non-numeric entries are skipped. valLeisure
                ' is only the reused parse target.
                itemVal = GetDataValue("Budget_Leisure")
                If Double.TryParse(itemVal, valLeisure) Then totalExpenditure += valLeisure

                itemVal = GetDataValue("Budget_Alcohol_Tobacco")
                If Double.TryParse(itemVal, valLeisure) Then totalExpenditure += valLeisure

                itemVal = GetDataValue("Budget_HouseGoods")
                If Double.TryParse(itemVal, valLeisure) Then totalExpenditure += valLeisure

                itemVal = GetDataValue("Budget_HomeInsurance")
                If Double.TryParse(itemVal, valLeisure) Then totalExpenditure += valLeisure

                itemVal = GetDataValue("Budget_Medicines")
                If Double.TryParse(itemVal, valLeisure) Then totalExpenditure += valLeisure

                itemVal = GetDataValue("Budget_Savings")
                If Double.TryParse(itemVal, valLeisure) Then totalExpenditure += valLeisure

                ' Current mortgage payments count as outgoings here, through a second call to
                ' GetCurrentMort separate from the one that built Current_Mortgages.
                Dim cpCur() As ClientDataSet.ClientProductsRow = GetCurrentMort()
                If cpCur.Length > 0 Then
                    For Each row As ClientDataSet.ClientProductsRow In cpCur
                        If Not row.IsPaymentNull Then
                            totalExpenditure += row.Payment
                        End If
                    Next
                End If

                clientDS.Tables("Client2").Columns.Add("Budget_Current_Disposable_Income", GetType(System.String))
                c2r("Budget_Current_Disposable_Income") = (totalIncome - totalExpenditure).ToString("c")
            End With

            '	'Custom Fields

            If DB.ClientCustom.Rows.Count > 0 And DB.Custom_Fields.Rows.Count > 0 Then

                ' Custom holds one row. For each column i from 1 to 15, column i of the first
                ' Custom_Fields row supplies a label, with spaces turned to underscores, and the
                ' same column of the first ClientCustom row supplies its value; column 0 is not
                ' used. A label "Review Date" becomes column Review_Date. Two labels that give the
                ' same name make Columns.Add throw.
                Dim cTable As New DataTable("Custom")
                Dim customRow As DataRow = cTable.NewRow
                Dim cFields As DataRow = DB.Custom_Fields.Rows(0)
                Dim cValues As DataRow = DB.ClientCustom.Rows(0)

                For i = 1 To 15
                    Dim colName As String = Replace(cFields(i), " ", "_")
                    If Not IsNothing(colName) Then
                        cTable.Columns.Add(colName)
                        customRow(colName) = cValues(i)
                    End If
                Next

                cTable.Rows.Add(customRow)
                clientDS.Tables.Add(cTable)
            End If

            '	'Add Commitment information

            Dim commitments As String = ""
            ' Commitments is a one-row table. Total_App1 and Total_App2 come from CalcCommits for
            ' each applicant, Total_Joint from calling CalcCommits for both again and adding the
            ' results, and Text lists every non-deleted commitment.
            Dim table As New DataTable("Commitments")
            table.Columns.Add("Text")
            table.Columns.Add("Total_App1")
            table.Columns.Add("Total_App2")
            table.Columns.Add("Total_Joint")
            Dim r As DataRow = table.NewRow
            r("Total_App1") = CalcCommits(1) 'calculating App1 commitments
            r("Total_App2") = CalcCommits(2) 'calculating App2 commitments
            r("Total_Joint") = CalcCommits(1) + CalcCommits(2) 'calculating combined commitments
            For Each commit As ClientDataSet.ffCommitmentsRow In DB.ffCommitments.Select("", "", DataViewRowState.CurrentRows)
                commitments &= "Type : "
                If Not commit.IsDescriptionNull Then
                    commitments &= commit.Description
                Else
                    commitments &= "unspecified"
                End If
                commitments &= ControlChars.NewLine

                ' Company, payment, outstanding amount and months remaining are printed only when
                ' present and, for the numbers, above zero, so zero values leave no line.
                If Not commit.IsCompanyNull Then
                    If Not commit.Company = String.Empty Then commitments &= "Company : " & commit.Company & ControlChars.NewLine
                End If
                If Not commit.IsPaymentNull Then
                    If commit.Payment > 0 Then commitments &= "Payment : " & commit.Payment.ToString("c") & ControlChars.NewLine
                End If
                If Not commit.IsAmount_OutstandingNull Then
                    If commit.Amount_Outstanding > 0 Then commitments &= "Amount Outstanding : " & commit.Amount_Outstanding.ToString("c") & ControlChars.NewLine
                End If
                If Not commit.IsMonths_remainingNull Then
                    If commit.Months_remaining > 0 Then commitments &= "Months remaining : " & CStr(commit.Months_remaining) & ControlChars.NewLine
                End If
                commitments &= "Client(s) : "
                If Not commit.IsClientNull Then
                    commitments &= commit.Client
                Else
                    commitments &= "unspecified"
                End If
                commitments &= ControlChars.NewLine
                If Not commit.IsToBeRepaidWithMortgageNull Then
                    commitments &= "To Be Repaid With Mortgage : " & IIf(commit.ToBeRepaidWithMortgage = True, "Yes", "No") & ControlChars.NewLine
                End If

                If Not commit.IsCC_Repaid_Each_MonthNull Then
                    commitments &= "Do you repay the balance on full each month : " & IIf(commit.CC_Repaid_Each_Month = True, "Yes", "No") & ControlChars.NewLine
                End If

                commitments &= ControlChars.NewLine
            Next
            r("Text") = commitments
            table.Rows.Add(r)
            clientDS.Tables.Add(table)
            table = Nothing

            '	'Add part of system information
            table = New DataTable("System")
            ' System carries today's date in the current culture's short and long forms, plus the
            ' firm name and FSA number from the first SystemSettings row; without user data those
            ' two stay DBNull.
            table.Columns.Add("Short_Date")
            table.Columns.Add("Long_Date")
            table.Columns.Add("Firm_Name")
            table.Columns.Add("FSA_No")

            r = table.NewRow
            r("Short_Date") = Now.ToShortDateString
            r("Long_Date") = Now.ToLongDateString
            If Not m_UserData Is Nothing Then
                r("Firm_Name") = m_UserData.SystemSettings(0).Company_Name
                r("FSA_No") = m_UserData.SystemSettings(0).FSA_RefNo
            End If
            table.Rows.Add(r)
            clientDS.Tables.Add(table)
            table = Nothing

			' MyDetails and Administrator follow the Advisor pattern: a clone of the Users schema
			' holding the row for the current user, and for the client's Admin1Ref, or empty when
			' none matches.
			table = us.db.Users.Clone
			If us.db.Users.Select("[UserRef] = " & DataAccess.dbS(m_UserRef)).Length > 0 Then table.ImportRow(us.db.Users.Select("[UserRef] = " & DataAccess.dbS(m_UserRef))(0))
			table.TableName = "MyDetails"
			clientDS.Tables.Add(table)
            table = Nothing

            table = us.db.Users.Clone
            If us.db.Users.Select("[UserRef] = " & DataAccess.dbS(DB.Client(0).Admin1Ref)).Length > 0 Then table.ImportRow(us.db.Users.Select("[UserRef] = " & DataAccess.dbS(DB.Client(0).Admin1Ref))(0))
            table.TableName = "Administrator"
            clientDS.Tables.Add(table)
            table = Nothing

            'Removing unimportant tables to make the populate a bit faster (adding data when included in document is a waste of time)
            clientDS.Custom_Fields.TableName = "Remove1"
            clientDS.ClientCustom.TableName = "Remove2"
            clientDS.Contacts.TableName = "Remove3"
            clientDS.Commissions.TableName = "Remove4"
            clientDS.ClientAdmin.TableName = "Remove5"
            clientDS.Documents.TableName = "Remove6"
            clientDS.Notes.TableName = "Remove7"
            clientDS.Complaint.TableName = "Remove8"
            clientDS.ffCommitments.TableName = "Remove9"
            clientDS.History.TableName = "Remove10"
            clientDS.ClientProductAcc.TableName = "Remove11"
            clientDS.ClientData.TableName = "Remove12"
            clientDS.ClientIncomeExpenditureMonitor.TableName = "Remove13"
            clientDS.LanvalorContactHistory.TableName = "Remove14"
            clientDS.FactFindChangeHistory.TableName = "Remove15"
            clientDS.ProductStatusHistory.TableName = "Remove16"
            clientDS.ClientFunds.TableName = "Remove17"
            clientDS.MTE.TableName = "Remove18"
            clientDS.IncomeExpenditureTypes.TableName = "Remove19"

            ' After these renames, code reading the returned set by name must use Product and
            ' Task; the typed ClientProducts and ClientTasks properties still point to the same
            ' tables.
            clientDS.Tables("ClientProducts").TableName = "Product"
            clientDS.Tables("ClientTasks").TableName = "Task"
            Return clientDS
        End Function

End Class
