' Manages the sales scope of a loaded client dataset and the lock records for the client and its
' products. Sale-scoped rows (the mortgage and property fact-find rows, and the named values in
' ffInsurance) are found by CurrentSalesInfoUID. When a getter finds no row it creates one, so
' reading can also add rows to DB. CurrentSalesInfoRow makes sure at least one live sale exists
' and repairs the client's current-sale pointer. The commission routine then rolls product amounts
' into that sale's summary fields and appends balancing commission rows. Load saves and unlocks
' the previous client before fetching another, and product locks are read from the database and
' written both there and to the in-memory row.
Imports DataAccess.dba
Imports crmDBA.Administration
Imports GalnoRix.Intergration

Imports ICSharpCode.SharpZipLib.Zip
Imports crmResources

Partial Public Class Client
    ''' <summary>
    ''' Removes the rows tied to the current sale: the fact-find child rows, documents, notes and
    ''' change history first, then the SalesInfo row whose UID is CurrentSalesInfoUID. Delete only
    ''' changes rows in DB, so nothing reaches the database until a later save. The return type is
    ''' undeclared and the result is always True.
    ''' </summary>
    Public Function DeleteCurrentSale()
        DeleteffExistingProductsForCurrentSale()
        DeleteffPropertyForCurrentSale()
        DeleteffmortgageForCurrentSale()
        DeleteffinsuranceForCurrentSale()

        DeleteDocumentsForCurrentSale()
        DeleteNotesForCurrentSale()
        DeleteFactFindChangeHistoryForCurrentSale()

        Dim sirt As ClientDataSet.SalesInfoRow
        For Each sirt In DB.SalesInfo.Select("UID= " & dbS(CurrentSalesInfoUID))
            sirt.Delete()
        Next

        Return True

    End Function
    ''' <summary>
    ''' Returns the mortgage fact-find row for the current sale, creating and adding one when none
    ''' matches. If the first row has an empty SalesInfoUID, the current sale adopts it first;
    ''' otherwise that row would stay unmatched and a second row would be created.
    ''' </summary>
    Public Function MortgageFactFindRow() As ClientDataSet.ffMortgageRow
        If DB.ffMortgage.Rows.Count > 0 AndAlso DB.ffMortgage(0).SalesInfoUID = String.Empty Then
            DB.ffMortgage(0).SalesInfoUID = CurrentSalesInfoUID
        End If
        Dim fft As ClientDataSet.ffMortgageRow

        Dim fftr() As ClientDataSet.ffMortgageRow = DB.ffMortgage.Select("SalesInfoUID = " & dbS(CurrentSalesInfoUID))
        If fftr.Length = 0 Then
            fft = DB.ffMortgage.NewffMortgageRow
            With fft
                .ClientRef = m_ClientRef
                .UID = uniqueKey()
                .SalesInfoUID = CurrentSalesInfoUID
            End With
            DB.ffMortgage.AddffMortgageRow(fft)
        Else
            fft = fftr(0)
        End If
        Return fft
    End Function
    ''' <summary>
    ''' Uses the same lookup-or-create pattern as MortgageFactFindRow, for property. When the first
    ''' property row is adopted, ffInsurance rows with an empty SalesInfoUID are attached to the
    ''' first SalesInfo row, which is not always the current sale. For example, if the current sale
    ''' is a second sale B, the property row goes to B and those insurance rows go to the first sale
    ''' A.
    ''' </summary>
    Public Function PropertyFactFindRow() As ClientDataSet.ffPropertyRow
        If DB.ffProperty.Rows.Count > 0 AndAlso DB.ffProperty(0).SalesInfoUID = String.Empty Then
            DB.ffProperty(0).SalesInfoUID = CurrentSalesInfoUID
            If DB.SalesInfo.Rows.Count > 0 Then
                For Each ffi As ClientDataSet.ffInsuranceRow In DB.ffInsurance
                    If ffi.SalesInfoUID = String.Empty Then
                        ffi.SalesInfoUID = DB.SalesInfo(0).UID
                    End If
                Next
            End If
        End If
        Dim fft As ClientDataSet.ffPropertyRow

        Dim fftr() As ClientDataSet.ffPropertyRow = DB.ffProperty.Select("SalesInfoUID = " & dbS(CurrentSalesInfoUID))
        If fftr.Length = 0 Then
            fft = DB.ffProperty.NewffPropertyRow
            With fft
                .ClientRef = m_ClientRef
                .UID = uniqueKey()
                .SalesInfoUID = CurrentSalesInfoUID
            End With
            DB.ffProperty.AddffPropertyRow(fft)
        Else
            fft = fftr(0)
        End If
        Return fft
    End Function

    ''' <summary>
    ''' Finds the SalesInfo row whose own UID is CurrentSalesInfoUID. If none matches, the new row
    ''' gets a fresh key from uniqueKey rather than CurrentSalesInfoUID, and the current-sale
    ''' pointer is not changed here.
    ''' </summary>
    Public Function SalesInfoRow() As ClientDataSet.SalesInfoRow
        Dim sdt As ClientDataSet.SalesInfoRow

        Dim sdr() As ClientDataSet.SalesInfoRow = DB.SalesInfo.Select("UID = " & dbS(CurrentSalesInfoUID))
        If sdr.Length = 0 Then
            sdt = DB.SalesInfo.NewSalesInfoRow
            With sdt
                .ClientRef = m_ClientRef
                .UID = uniqueKey()
            End With
            DB.SalesInfo.AddSalesInfoRow(sdt)
        Else
            sdt = sdr(0)
        End If
        Return sdt
    End Function
    ''' <summary>
    ''' Resolves the client's current sale, repairing state on the way. It creates "New Sale 1" when
    ''' no undeleted SalesInfo rows exist, points a null CurrentSalesInfoUID at the first row, and
    ''' falls back to the first undeleted row when the stored UID is missing or deleted. Mortgage,
    ''' ClientFee and Term are set from null to 0 so callers can read them directly. It returns
    ''' Nothing only when no Client row is loaded.
    ''' </summary>
    Public Function CurrentSalesInfoRow() As ClientDataSet.SalesInfoRow

        If DB.Client.Count > 0 Then
            Dim clientRow As ClientDataSet.ClientRow = DB.Client(0)

            ' The CurrentRows filter leaves out rows marked deleted, which DB.SalesInfo.Count
            ' would still include.
            If DB.SalesInfo.Select(Nothing, Nothing, DataViewRowState.CurrentRows).Length = 0 Then     ' make sure even one sales record is created
                clientRow.CurrentSalesInfoUID = CreateNewSale("New Sale 1").UID
            End If
            If clientRow.IsCurrentSalesInfoUIDNull Then
                ' DB.SalesInfo(0) may be a deleted row at this point; the check after
                ' FindByClientRefUID then replaces it with the first current row.
                clientRow.CurrentSalesInfoUID = DB.SalesInfo(0).UID
            End If

            Dim CurrentSalesRow As ClientDataSet.SalesInfoRow = DB.SalesInfo.FindByClientRefUID(m_ClientRef, clientRow.CurrentSalesInfoUID)

            If CurrentSalesRow Is Nothing OrElse CurrentSalesRow.RowState = DataRowState.Deleted Then
                ' This array cannot be empty here, because the first step created a sale when none
                ' was current.
                Dim exitsRowArray() As DataRow = DB.SalesInfo.Select(Nothing, Nothing, DataViewRowState.CurrentRows)
                CurrentSalesRow = exitsRowArray(0)
                clientRow.CurrentSalesInfoUID = CurrentSalesRow.UID
            End If

            If CurrentSalesRow.IsMortgageNull Then
                CurrentSalesRow.Mortgage = 0
            End If
            If CurrentSalesRow.IsClientFeeNull Then
                CurrentSalesRow.ClientFee = 0
            End If
            If CurrentSalesRow.IsTermNull Then
                CurrentSalesRow.Term = 0
            End If

            Return CurrentSalesRow
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Recomputes the current sale's summary values from its new-business products (newbusiness
    ''' &lt;&gt; 0) and keeps each product's commission ledger in step with its net amount. Each
    ''' product adds its net amount to the client fee and fills the mortgage, lender, ASU, Home or
    ''' Term figure. When the product's ProductCommission rows sum to something other than the
    ''' expected amount, one row holding the difference is appended. The totals are written to the
    ''' sale at the end.
    ''' </summary>
    Private Sub UpdateCurrentSalesInfoRowCommissionValues()
        Dim curSalesInfo As ClientDataSet.SalesInfoRow = CurrentSalesInfoRow()
        Dim curCPRows() As DataRow = DB.ClientProducts.Select("newbusiness <> 0 AND SalesInfoUID = " & dbS(curSalesInfo.UID))
        ' With no new-business products, the summary fields keep their previous values and are not
        ' zeroed.
        If curCPRows.Length = 0 Then Exit Sub ' EXIT

        Dim initialFeeCal As Boolean = False
        Dim CommissionValuefield As String
        Dim commissionlight As ClientDataSet.ProductCommissionRow

        Dim mLender As String = String.Empty
        Dim mASU As Int64
        Dim mHome As Int64
        Dim mTerm As Int64
        Dim mmortgage As Int64
        Dim mClientfee As Int64
        For Each cpt As ClientDataSet.ClientProductsRow In curCPRows

            ' client fee should be sum of all loaded items
            mClientfee += GetCommissionNetAmount(cpt.ID, True) ' includes 'commission'  and pre 31jan08

            'If an NB commission profile has not been defined then commission will not be calculated. (from version 5.4.6). The ONLY way a fee can be saved against a 
            'completed sale is if a commission profile has been set.
            'But if a MTA is added some fees will have to be removed.

            'sold date can be set only if all mortgages are paid.
            '07/11/2010 - A business rule has been produced to state that if there are multiple purchased mortgages on one case they will be separated onto different cases. The sold date will NOT be populated unless the commission (all mortgages on the case?) have been paid. This will be because updating an individiual mortgage will populate the sold date and confuse the situations that mortgage/commissions have been previously reported on.
            ' If rule not adhered to remove code -1 testing on effective date to populate sold date.
            If Not initialFeeCal Or (initialFeeCal And Not cpt.IsEffective_DateNull) Then
                ' Every product gets through here until a mortgage with an effective date sets
                ' initialFeeCal. After that, only products that have an effective date update the
                ' totals.
                Select Case cpt.Type
                    Case "Mortgage"
                        If Not cpt.IsEffective_DateNull Then
                            ' Sale_Complete takes the mortgage's effective date; with several
                            ' dated mortgages, the last one processed wins.
                            updateDate(curSalesInfo, "Sale_Complete", cpt.Effective_Date.ToShortDateString)
                            initialFeeCal = True
                        End If
                        ' mmortgage and mLender are overwritten for each mortgage, so the last
                        ' mortgage in Select order is the one reported.
                        mmortgage = GetCommissionNetAmount(cpt.ID, False)
                        ' don't allow more than one lender and only update the field when creating or editing that record..... because we don't store mortgage record in sales info snapshot we cannot back track the amounts later for Mortgage Life or Accident and Sickness
                        mLender = cpt.Provider

                    Case "Insurance"
                        ' ASU and Home keep the last matching product, while Term is summed. This
                        ' list matches the one used to choose a commission field below.
                        Select Case cpt.Basis
                            Case "MPPI", "ASU"
                                mASU = GetCommissionNetAmount(cpt.ID, False)

                            Case "Buildings/Contents"
                                mHome = GetCommissionNetAmount(cpt.ID, False)

                            Case "Level Term Assurance", "Decreasing Term Assurance", "Term Assurance", "Standalone Critical Illness"
                                mTerm += GetCommissionNetAmount(cpt.ID, False)

                        End Select
                End Select

            End If

            ' Expected ledger total for this product: its net amount, forced to 0 when the
            ' pipeline is not "A" or when new business is marked complete without an effective
            ' date. Example: net 500, pipeline "A", effective date set gives 500. The same product
            ' in another pipeline gives 0, so an existing 500 in the ledger gets a -500 row.
            Dim clientfee_amount As Integer = GetCommissionNetAmount(cpt.ID, False)
            If (cpt.ProductPipeline <> "A") Or (cpt.IsEffective_DateNull And Not cpt.IsNewBusinessCompleteNull) Then
                clientfee_amount = 0
            End If

            If cpt.Type = "Mortgage" Then
                CommissionValuefield = "Mortgage_Value"
            ElseIf cpt.Type = "Insurance" Then
                Select Case cpt.Basis
                    Case "MPPI", "ASU"
                        CommissionValuefield = "ASU_Value"
                    Case "Buildings/Contents"
                        CommissionValuefield = "Home_Value"
                    ' The same bases are added to the Term total above.
                    Case "Level Term Assurance", "Decreasing Term Assurance", "Term Assurance", "Standalone Critical Illness"
                        CommissionValuefield = "Term_Value"
                    Case Else
                        CommissionValuefield = ""
                End Select
            Else
                CommissionValuefield = ""
            End If
            ' Only mortgages and the listed insurance bases are reconciled; other types and bases
            ' skip the ledger.
            If CommissionValuefield <> "" Then
                Dim commissionlightValue As Integer = 0
                Dim prevPipe As String = ""
                ' prevPipe is the pipeline as last loaded. A newly added row has no Original
                ' version, and reading one would throw, so added rows keep "".
                If cpt.RowState <> DataRowState.Added Then
                    prevPipe = dbnonull(cpt("ProductPipeline", DataRowVersion.Original))
                End If

                ' Sums the chosen value column over all existing ledger rows for the product,
                ' skipping nulls.
                For Each commissionlight In DB.ProductCommission.Select("ProductID = " & dbS(cpt.ID))
                    If Not IsDBNull(commissionlight(CommissionValuefield)) Then
                        commissionlightValue = commissionlightValue + commissionlight(CommissionValuefield)
                    End If
                Next

                'determine what the pipeline should be
                Dim newpipe As String = cpt.ProductPipeline
                ' Mirrors the zeroing rule above: a product completed without an effective date is
                ' recorded as moving to "NPW".
                If cpt.IsEffective_DateNull And Not cpt.IsNewBusinessCompleteNull Then
                    newpipe = "NPW"
                End If

                ' Corrections are made by appending a delta row, never by editing existing rows.
                ' For example, existing rows of 300 and 150 against an expected 500 add a row of
                ' 50; equal totals add nothing.
                If commissionlightValue <> clientfee_amount Then
                    'add new record to remove discrepancy
                    commissionlight = DB.ProductCommission.NewProductCommissionRow
                    commissionlight.ClientRef = m_ClientRef
                    commissionlight.AdvisorRef = cpt.Advisor
                    commissionlight.ProductID = cpt.ID
                    commissionlight.UID = uniqueKey()
                    commissionlight.Prev_Pipeline = prevPipe
                    commissionlight.New_Pipeline = newpipe
                    commissionlight.Created_Date = Now
                    commissionlight.Last_Modified_Date = commissionlight.Created_Date
                    commissionlight.Source = DB.Client(0).Source
                    commissionlight.Source_code = DB.Client(0).Source_code
                    commissionlight(CommissionValuefield) = clientfee_amount - commissionlightValue
                    DB.ProductCommission.Rows.Add(commissionlight)
                End If
            End If

        Next

        ' All six fields are written each time, and zero totals are written as "0".
        updateString(curSalesInfo, "Mortgage", mmortgage.ToString)
        updateString(curSalesInfo, "Lender", mLender)
        updateString(curSalesInfo, "ASU", mASU.ToString)
        updateString(curSalesInfo, "Home", mHome.ToString)
        updateString(curSalesInfo, "Term", mTerm.ToString)
        updateString(curSalesInfo, "ClientFee", mClientfee.ToString)

    End Sub

    ''' <summary>
    ''' Stores a named value in ffInsurance for the current sale, creating the row on the first
    ''' non-empty write. Writing "" to a field with no row creates nothing. The value is assigned
    ''' only when it differs, so an unchanged row is not marked modified.
    ''' </summary>
    Public Sub SetSalesRelatedValue(ByVal FieldName As String, ByVal value As String)
        Dim ir As ClientDataSet.ffInsuranceRow = GetSalesRelatedRow(FieldName)
        If IsNothing(ir) And value = "" Then
            Exit Sub
        End If
        If IsNothing(ir) Then
            ir = DB.ffInsurance.NewffInsuranceRow
            With ir
                .ClientRef = m_ClientRef
                .SalesInfoUID = CurrentSalesInfoUID
                .UID = uniqueKey()
                .FieldName = FieldName
            End With
            DB.ffInsurance.AddffInsuranceRow(ir)
        End If
        If ir.FieldValue <> value Then
            ir.FieldValue = value
        End If
        ir = Nothing
    End Sub
    ''' <summary>
    ''' Returns the current sale's stored value for FieldName, or "" when no row exists. For
    ''' iomortquest_datetime (any case, outer spaces ignored), a value still held in the unattached
    ''' data store is first moved into the sale-scoped row and cleared there, so later reads come
    ''' from one place.
    ''' </summary>
    Public Function GetSalesRelatedValue(ByVal FieldName As String) As String
        If FieldName.Trim.ToLower.Equals("iomortquest_datetime") Then
            ' This block of code is to save MQ_datetime value from unattached field and set empty. 
            Dim unattachedValue As String = GetDataValue(FieldName)
            If unattachedValue <> String.Empty Then
                SetSalesRelatedValue(FieldName, unattachedValue)
                SetDataValue(FieldName, String.Empty)
            End If
        End If

        Dim ir As ClientDataSet.ffInsuranceRow = GetSalesRelatedRow(FieldName)
        If (IsNothing(ir)) Then
            Return ""
        End If
        Return ir.FieldValue
    End Function
    ''' <summary>
    ''' True when the stored text contains "yes" in any case, such as "Yes" or "yes - confirmed". A
    ''' missing row yields "" and so False.
    ''' </summary>
    Public Function GetSalesRelatedBoolean(ByVal FieldName As String) As Boolean
        If IsNothing(GetSalesRelatedValue(FieldName)) Then
            Return False
        End If
        Return GetSalesRelatedValue(FieldName).ToLower.Contains("yes")
    End Function

    ''' <summary>
    ''' Commas are stripped before parsing, so "1,250.50" becomes 1250.50. An empty value gives 0,
    ''' and any other non-numeric text makes Decimal.Parse throw.
    ''' </summary>
    Public Function GetSalesRelatedDecimal(ByVal FieldName As String) As Decimal
        Dim v As String = GetSalesRelatedValue(FieldName).Replace(",", String.Empty)
        If v.Equals("") Then : Return 0 : End If
        Return Decimal.Parse(v)
    End Function
    Public Function GetSalesRelatedDouble(ByVal FieldName As String) As Double
        Dim v As String = GetSalesRelatedValue(FieldName).Replace(",", String.Empty)
        If v.Equals("") Then : Return 0 : End If
        Return Double.Parse(v)
    End Function

    ''' <summary>
    ''' Integer.Parse rejects a decimal point, so "1,250.50" throws here even though the Decimal and
    ''' Double readers accept it.
    ''' </summary>
    Public Function GetSalesRelatedInteger(ByVal FieldName As String) As Integer
        Dim v As String = GetSalesRelatedValue(FieldName).Replace(",", String.Empty)
        If v.Equals("") Then : Return 0 : End If
        Return Integer.Parse(v)
    End Function

    ''' <summary>
    ''' An empty value returns Nothing, which for Date is Date.MinValue rather than a null. Commas
    ''' are stripped before parsing here too.
    ''' </summary>
    Public Function GetSalesRelatedDate(ByVal FieldName As String) As Date
        Dim v As String = GetSalesRelatedValue(FieldName).Replace(",", String.Empty)
        If v.Equals(String.Empty) Then : Return Nothing : End If
        Return Date.Parse(v)
    End Function

    ''' <summary>
    ''' Searches only the current sale's rows first. If more than one row matches, the second is
    ''' marked deleted and the first is returned.
    ''' </summary>
    Public Function GetSalesRelatedRow(ByVal FieldName As String) As ClientDataSet.ffInsuranceRow
        ' looks for the row matching the FieldName in the current sales scope
        Dim ir() As DataRow = DB.ffInsurance.Select("fieldname = " & dbS(FieldName) & " AND SalesInfoUID = " & dbS(CurrentSalesInfoUID))
        If ir.Length > 0 Then
            If ir.Length > 1 Then ir(1).Delete()
            Return ir(0)
        End If
        ' if current sale is the first then look for any ffinsurancerow with salesinfoUID that is nul
        If DB.SalesInfo(0).RowState <> DataRowState.Deleted AndAlso CurrentSalesInfoUID = DB.SalesInfo(0).UID Then
            Dim ir2() As DataRow = DB.ffInsurance.Select("fieldname = " & dbS(FieldName) & " AND SalesInfoUID is null")
            If ir2.Length > 0 Then
                If ir2.Length > 1 Then ir2(1).Delete()
                Return CType(ir2(0), ClientDataSet.ffInsuranceRow)
            End If
        End If

        Return Nothing
    End Function
    ''' <summary>
    ''' Declared WithEvents so that Handles clauses in the class can react to this table's events.
    ''' </summary>
    Private WithEvents _clientProducts As ClientDataSet.ClientProductsDataTable

#Region " Client Record Handling "

    Public Property UseLocking() As Boolean
        Set(ByVal Value As Boolean)
            m_UseLocking = Value
        End Set
        Get
            Return True

        End Get
    End Property


    Public ReadOnly Property DBsetting() As DataAccess.DBSetting
        Get
            Return m_DBsetting
        End Get
    End Property
    Public Property UserDataDS() As UserData
        Get
            Return m_UserData
        End Get
        Set(ByVal value As UserData)
            m_UserData = value
            ' The settings were loaded again (a setup screen saved them): SystemData is made anew
            ' from them when next asked for, so the client reads the settings as saved.
            _SystemData = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Built on first read from DBsetting and the current UserData, and given the current user.
    ''' Setting UserDataDS clears it, so the next read rebuilds it.
    ''' </summary>
    Public Property SystemData() As SystemData
        Get
            If IsNothing(_SystemData) Then
                _SystemData = New SystemData(DBsetting, m_UserData)
                _SystemData.CurrentUserRef = m_UserRef
            End If
            Return _SystemData
        End Get
        Set(ByVal value As SystemData)
            _SystemData = value
        End Set
    End Property

    ''' <summary>
    ''' Stored trimmed, the same as the value Load keeps.
    ''' </summary>
    Public Property ClientRef() As String
        Get
            Return m_ClientRef
        End Get
        Set(ByVal Value As String)
            m_ClientRef = Value.Trim
        End Set
    End Property
    Public Property CurrentUserRef() As String
        Get
            Return m_UserRef
        End Get
        Set(ByVal value As String)
            m_UserRef = value
        End Set
    End Property

    ''' <summary>
    ''' Joint means both a second first name (ignoring spaces) and a second title are present.
    ''' </summary>
    Public Function isJoint() As Boolean
        If DB.Client.Rows.Count > 0 Then
            If DB.Client(0).FirstName_2.Trim = "" Or DB.Client(0).Title_2 = "" Then
                Return False
            Else
                Return True
            End If
        End If
    End Function
    ''' <summary>
    ''' Unlike isJoint, this does not check FirstName_2. It returns False when no Client row is
    ''' loaded.
    ''' </summary>
    Public Function HasSecondApplicant() As Boolean
        ' has title but no first name - new client case
        If DB.Client.Rows.Count > 0 Then
            If DB.Client(0).Title_2.Length = 0 Then
                Return False
            Else
                Return True
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' FactFindComplete and FactFindReviewed are only compared with Nothing, so any set value
    ''' counts as done.
    ''' </summary>
    Public ReadOnly Property FactFindCompleted() As Boolean
        Get
            ' The Lanvalor variant also requires the fact find to be reviewed.
            If SystemData.UserSettings().GetCDversion = SystemInfo.UserSettings.eCDversion.Lanvalor Then
                Return (Not Me.FactFindComplete Is Nothing) And (Not Me.FactFindReviewed Is Nothing)
            Else
                Return Not Me.FactFindComplete Is Nothing
            End If

        End Get
    End Property

    ''' <summary>
    ''' Clears the lock in the database only where LockedBy is this user, so another user's lock is
    ''' not released here. Nothing runs when no client is loaded or the client is read-only.
    ''' </summary>
    Public Function ReleaseLock() As Boolean
        ' remove client from lock list
        If m_ClientRef <> "" And UseLocking And Not ClientReadOnly Then
            Dim sSQL As String = "update Client SET LockDateTime = null, LockedBy='' Where ClientRef = " & dbS(m_ClientRef) & " and LockedBy = " & dbS(m_UserRef)
            ReleaseLock = RunSQL(sSQL, m_DBsetting)
        End If
    End Function
    ''' <summary>
    ''' Loads a client by reference. Asking again for the loaded client returns True at once unless
    ''' it is read-only, in which case it is fetched again. Switching clients first saves pending
    ''' changes, stopping with an error if that save fails, then releases the old lock. On success,
    ''' a Client2 row is created if there is none and missing next-birthday ages are filled from
    ''' dates of birth. On failure the dataset is reset and the user message passed back.
    ''' </summary>
    Public Function Load(ByVal ClientRef As String, ByRef UserErrorMsg As String) As Boolean
        ' *** Entry point for new and existing client record

        If m_ClientRef = ClientRef Then
            ' The empty Then branch lets a read-only client fall through and be fetched again.
            If ClientReadOnly = True Then
            Else
                Return True
            End If
        Else
            If DB.HasChanges Then
                If Save(False, "", True) = False Then
                    UserErrorMsg = "Unable to save client"
                    Return False
                End If
            End If
            ReleaseLock()
        End If

        m_ClientRef = ClientRef.Trim

        Load = GetData()
        If Load = True Then

            If DB.Client2.Rows.Count = 0 Then
                ' *** New factfind 
                Dim newClient2 As ClientDataSet.Client2Row = DB.Client2.NewClient2Row
                With newClient2
                    .ClientRef = m_ClientRef
                    .UID = uniqueKey()
                    DB.Client2.AddClient2Row(newClient2)
                End With
            End If
            If DB.Client.Rows.Count > 0 Then
                If DB.Client(0).IsAgeNext_1Null AndAlso Not DB.Client(0).IsDOB_1Null Then
                    ' This age is the completed years since birth plus one.
                    updateNumeric(DB.Client(0), "AgeNext_1", AgeNextBirthday(DB.Client(0).DOB_1))
                End If
                If DB.Client(0).IsAgeNext_2Null AndAlso Not DB.Client(0).IsDOB_2Null Then
                    updateNumeric(DB.Client(0), "AgeNext_2", AgeNextBirthday(DB.Client(0).DOB_2))
                End If
                ' Client2(0) is sure to exist here, because the block above created it when the
                ' table was empty.
                FactFindType = DB.Client2(0).FactFindType
            End If

        Else
            ' Unable to load client data
            m_ClientRef = ""
            ' A fresh dataset holds no rows of the previous client or of the failed load.
            DB = New ClientDataSet
            UserErrorMsg = m_LastErrorUserMessage
        End If
    End Function

    ''' <summary>
    ''' Completed years since birth plus one. Example: born in June, with today in March 44 calendar
    ''' years later, gives 44. The birthday is not yet reached, so age is 43 and the result is 44.
    ''' </summary>
    Private Function AgeNextBirthday(ByVal dob As Date) As Integer
        Dim age As Integer = Date.Today.Year - dob.Year
        If dob.AddYears(age) > Date.Today Then age -= 1
        Return age + 1
    End Function

#End Region

#Region "  Product records locking / unlocking "

    ''' <summary>
    ''' Case-insensitive "true" enables product locking. A missing setting defaults to "False", and
    ''' any other value falls through to the Boolean default, False.
    ''' </summary>
    Public Shared Function isProductLockingEnabled(ByVal g_user As SystemData) As Boolean
        If g_user.GetValue("LockProductRecords", "False").ToLower = "true" Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' Reads the lock columns from the database, not from DB, so locks taken by other users are
    ''' seen. It returns UnLocked when there is no dataset, no row or a null LockDateTime. It
    ''' returns OldLock when the lock was set before midnight today, and Locked when another user
    ''' holds it. LockedBy is filled in for OldLock and Locked.
    ''' </summary>
    Public Function isProductLocked(ByVal ProductID As String, Optional ByRef LockedBy As String = "") As LockedState
        ' check lock status
        Dim ds As DataSet = GetDataSet("SELECT [ClientRef],[LockDateTime],[LockedBy] FROM ClientProducts WHERE ID = " & dbS(ProductID), m_DBsetting, "")
        If ds Is Nothing Then
            Return LockedState.UnLocked
        End If

        ds.Tables(0).TableName = "Lock"

        If ds.Tables(0).Rows.Count = 0 Then
            Return LockedState.UnLocked
        End If

        If IsDBNull(ds.Tables(0).Rows(0)(1)) Then
            Return LockedState.UnLocked
        End If
        Dim dtStartOfToday As New Date(Now.Year, Now.Month, Now.Day, 0, 0, 0, 0)
        'Product lock times out overnight, but won't lock properly after start of next day
        'Change to compare with start of today instead of set period, to deal with timezone variation for locks from overseas./ Allow all day locks
        If CType(ds.Tables(0).Rows(0)(1), Date) < dtStartOfToday Then
            LockedBy = dbnonull(ds.Tables(0).Rows(0)(2).ToString)
            Return LockedState.OldLock
        End If
        LockedBy = dbnonull(ds.Tables(0).Rows(0)(2).ToString)
        If LockedBy <> m_UserRef Then
            Return LockedState.Locked
        End If

    End Function

    ''' <summary>
    ''' Writes the lock to the database with the current time and copies it into the in-memory row,
    ''' whose time is set to the start of today. The product must be in DB.ClientProducts under
    ''' m_ClientRef, otherwise the With on Nothing throws.
    ''' </summary>
    Private Function ProductLock(ByVal ProductID As String) As Boolean
        Dim str As String = _
            String.Format("UPDATE ClientProducts SET [LockDateTime] = {0} ,[LockedBy] = {1} WHERE [ID] = {2}", dbDf(Now, True), dbS(m_UserRef), dbS(ProductID))

        With DB.ClientProducts.FindByClientRefID(m_ClientRef, ProductID)
            .LockedBy = m_UserRef
            .LockDateTime = New Date(Now.Year, Now.Month, Now.Day, 0, 0, 0)
        End With

        ProductLock = RunSQL(str, m_DBsetting)
    End Function

    ''' <summary>
    ''' Takes the lock when it is free or expired. When another user holds it, the user is shown
    ''' that user's name and the caller's ReadonlyMethod, if given, is invoked, and the result is
    ''' False.
    ''' </summary>
    Public Function LockProduct(ByVal ProductId As String, Optional ReadonlyMethod As MakeFormReadOnly = Nothing) As Boolean
        Dim LockedBy As String = String.Empty
        Select Case isProductLocked(ProductId, LockedBy)
            Case LockedState.UnLocked
                Return ProductLock(ProductId)
            Case LockedState.OldLock
                Return ProductLock(ProductId)
            Case LockedState.Locked
                DataAccess.MsgBox("This product is currently locked by " & m_UserData.Users.FindByUserRef(LockedBy).User_Name, MsgBoxStyle.Information, "The Key")
                If ReadonlyMethod IsNot Nothing Then ReadonlyMethod.Invoke()
                Return False
        End Select
    End Function

#End Region

End Class
