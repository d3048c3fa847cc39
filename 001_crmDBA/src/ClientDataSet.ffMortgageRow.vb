' Gives two row classes of the client data set typed access to their cells. Client2Row gets paired
' checks and clears for optional columns: each Is...Null asks the base DataRow whether the cell
' holds DBNull, and each Set...Null writes DBNull into it. ffMortgageRow keeps a reference to its
' owning ffMortgageDataTable from construction and sends every property through that table's
' column objects, so each read or write hits the row's current cell. Its getters follow three
' patterns: ClientRef and UID read with no null guard; dates, integers and audit strings turn a
' failed cast into StrongTypingException; optional strings return an empty string when the cell is
' DBNull. A caller that must tell an unset optional value from an empty one has to use the
' matching Is...Null check rather than the property.
Partial Public Class ClientDataSet
    Inherits System.Data.DataSet

    Partial Public Class Client2Row
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Clears the second dependants count by storing DBNull. Only the clearing half of this
        ''' column's pair appears here. Its check sits alongside the row's other members. The
        ''' DebuggerNonUserCode attribute on this and every member below makes the debugger step
        ''' over these accessors by default.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNumberOfDependants_2Null()
            ' Writing DBNull goes through the normal DataRow indexer. A row attached to a table
            ' records it as an edit, so RejectChanges can undo it. A column whose AllowDBNull is
            ' False rejects it with NoNullAllowedException.
            Me(Me.tableClient2.NumberOfDependants_2Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Reports True only when the cell holds DBNull. Test this before reading a typed property
        ''' whose getter cannot convert DBNull. An empty string or zero stored in the cell still
        ''' gives False.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFactFindReviewedNull() As Boolean
            Return Me.IsNull(Me.tableClient2.FactFindReviewedColumn)
        End Function

        ''' <summary>
        ''' Marks the fact-find-reviewed cell as unset. A later IsFactFindReviewedNull call then
        ''' returns True until a real value is written again.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFactFindReviewedNull()
            Me(Me.tableClient2.FactFindReviewedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The previous-history columns below come in _1 and _2 pairs, each with its own check and
        ''' clear. Clearing one numbered column leaves its partner untouched. For example,
        ''' SetPrev_Credit_issues_1Null does not change what IsPrev_Credit_issues_2Null returns.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPrev_Credit_issues_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.Prev_Credit_issues_1Column)
        End Function

        ''' <summary>
        ''' Stores DBNull in the first credit-issues cell, so IsPrev_Credit_issues_1Null turns True
        ''' afterwards.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPrev_Credit_issues_1Null()
            Me(Me.tableClient2.Prev_Credit_issues_1Column) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPrev_Credit_issues_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.Prev_Credit_issues_2Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPrev_Credit_issues_2Null()
            Me(Me.tableClient2.Prev_Credit_issues_2Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Checks the first mortgage-refused cell for DBNull by way of the base DataRow.IsNull
        ''' overload that takes a column object.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPrev_Mortgage_Refused_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.Prev_Mortgage_Refused_1Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPrev_Mortgage_Refused_1Null()
            Me(Me.tableClient2.Prev_Mortgage_Refused_1Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Same check for the second mortgage-refused column. It looks at the column object the
        ''' row's tableClient2 field exposes, not at a column name string.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPrev_Mortgage_Refused_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.Prev_Mortgage_Refused_2Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPrev_Mortgage_Refused_2Null()
            Me(Me.tableClient2.Prev_Mortgage_Refused_2Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The CCJ pair works the same way as the other previous-history pairs. Each check reads
        ''' only its own numbered column.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPrev_CCJ_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.Prev_CCJ_1Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPrev_CCJ_1Null()
            Me(Me.tableClient2.Prev_CCJ_1Column) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPrev_CCJ_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.Prev_CCJ_2Column)
        End Function

        ''' <summary>
        ''' Clears the second CCJ cell. The edit counts as a change to the row even if the cell
        ''' already held DBNull.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPrev_CCJ_2Null()
            Me(Me.tableClient2.Prev_CCJ_2Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Checks the first bankrupt cell. Like every check here, it reads the current value only.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPrev_Bankrupt_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.Prev_Bankrupt_1Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPrev_Bankrupt_1Null()
            Me(Me.tableClient2.Prev_Bankrupt_1Column) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPrev_Bankrupt_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.Prev_Bankrupt_2Column)
        End Function

        ''' <summary>
        ''' Clearing the second bankrupt cell does not affect the first one, because each numbered
        ''' column is set on its own.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPrev_Bankrupt_2Null()
            Me(Me.tableClient2.Prev_Bankrupt_2Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The arrears pair is the last of the previous-history pairs. Its checks and clears follow
        ''' the same rules as the others.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPrev_Arrears_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.Prev_Arrears_1Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPrev_Arrears_1Null()
            Me(Me.tableClient2.Prev_Arrears_1Column) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPrev_Arrears_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.Prev_Arrears_2Column)
        End Function

        ''' <summary>
        ''' Writes DBNull into the second arrears cell. The column must allow DBNull for this write
        ''' to succeed.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPrev_Arrears_2Null()
            Me(Me.tableClient2.Prev_Arrears_2Column) = System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class ffMortgageRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Only code inside this assembly can call this constructor, because it is Friend and needs
        ''' a DataRowBuilder. New rows therefore come from the owning table, for example through its
        ''' NewRow method, rather than from direct construction elsewhere.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Keeps the owning table as an ffMortgageDataTable, so every property below can reach
            ' its column objects without casting again. The table must really be of that type;
            ' otherwise CType throws InvalidCastException here and the row is never built.
            Me.tableffMortgage = CType(Me.Table, ffMortgageDataTable)
        End Sub

        ''' <summary>
        ''' Unlike the optional columns, ClientRef has no null guard and no exception wrapping. A
        ''' cell holding DBNull makes the getter fail with the conversion error itself.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [ClientRef]() As String
            Get
                ' CType from DBNull to String is not a valid conversion in Visual Basic, so a row
                ' whose ClientRef was never set throws InvalidCastException here instead of
                ' returning an empty string.
                Return CType(Me(Me.tableffMortgage.ClientRefColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.ClientRefColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' UID is read like ClientRef, with no null handling. Both are expected to hold values
        ''' whenever the row is read.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [UID]() As String
            Get
                ' If the cell holds DBNull, the raw InvalidCastException reaches the caller
                ' without being wrapped.
                Return CType(Me(Me.tableffMortgage.UIDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.UIDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Returns the last-modified timestamp. Any InvalidCastException from the conversion is
        ''' rethrown as StrongTypingException that names the column and table, with the original
        ''' exception kept as the inner exception.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Last_Modified_Date]() As Date
            Get
                Try
                    ' CType from DBNull to Date throws InvalidCastException, and the Catch below
                    ' turns that into the typed-data-set error.
                    Return CType(Me(Me.tableffMortgage.Last_Modified_DateColumn), Date)
                Catch e As System.InvalidCastException
                    ' The message always says DBNull, because it is built for the usual cause. The
                    ' caught exception is passed as the inner exception, so the real cast failure
                    ' can still be inspected.
                    Throw New System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'ffMortgage' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                ' The setter takes a Date structure, which cannot be Nothing in the DBNull sense.
                ' Marking this cell unset therefore needs a DBNull write rather than this
                ' property.
                Me(Me.tableffMortgage.Last_Modified_DateColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Audit string for the last editor. Unlike the preference strings below, a DBNull cell
        ''' throws StrongTypingException instead of returning an empty string.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Last_Modified_By]() As String
            Get
                Try
                    Return CType(Me(Me.tableffMortgage.Last_Modified_ByColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'ffMortgage' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Last_Modified_ByColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Creation timestamp, read and guarded the same way as Last_Modified_Date.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Created_Date]() As Date
            Get
                Try
                    Return CType(Me(Me.tableffMortgage.Created_DateColumn), Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Created_Date' in table 'ffMortgage' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableffMortgage.Created_DateColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Creator name, read the same way as Last_Modified_By, with a DBNull cell ending in
        ''' StrongTypingException.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Created_By]() As String
            Get
                Try
                    Return CType(Me(Me.tableffMortgage.Created_ByColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Created_By' in table 'ffMortgage' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Created_ByColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The preference strings from here on never throw for an unset cell; they return an empty
        ''' string. For example, a freshly added row with no upper-limit value gives "" here, while
        ''' IsPref_UpperLimitOnCostsNull returns True.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_UpperLimitOnCosts]() As String
            Get
                ' The null check runs before the cast, because CType(DBNull, String) would
                ' otherwise throw. This check is what makes the getter return "" instead of
                ' failing.
                If Me.IsPref_UpperLimitOnCostsNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_UpperLimitOnCostsColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                ' The setter does no trimming or validation. Storing "" puts an actual empty
                ' string in the cell, so the Is...Null check then returns False even though the
                ' getter returns the same "" as for an unset cell.
                Me(Me.tableffMortgage.Pref_UpperLimitOnCostsColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Free-text companion to Pref_UpperLimitOnCosts, stored in its own column. Each of the two
        ''' can be null while the other holds a value.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_UpperLimitOnCostsText]() As String
            Get
                If Me.IsPref_UpperLimitOnCostsTextNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_UpperLimitOnCostsTextColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_UpperLimitOnCostsTextColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Fix-costs preference. An unset cell reads as "", following the same pattern as the other
        ''' preference strings.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_FixCosts]() As String
            Get
                If Me.IsPref_FixCostsNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_FixCostsColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_FixCostsColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Text companion for the fix-costs preference, checked with its own Is...Null method, not
        ''' the one for Pref_FixCosts.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_FixCostsText]() As String
            Get
                If Me.IsPref_FixCostsTextNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_FixCostsTextColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_FixCostsTextColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Cashback preference. To tell "never answered" from "answered with an empty value", call
        ''' IsPref_CashbackNull; this property returns "" in both cases.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_Cashback]() As String
            Get
                If Me.IsPref_CashbackNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_CashbackColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_CashbackColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_CashbackText]() As String
            Get
                If Me.IsPref_CashbackTextNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_CashbackTextColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_CashbackTextColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' No-ERC preference and, below, its text and tie-in variants. There are four separate
        ''' columns, each with its own null check.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_No_ERC]() As String
            Get
                If Me.IsPref_No_ERCNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_No_ERCColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_No_ERCColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_No_ERCText]() As String
            Get
                If Me.IsPref_No_ERCTextNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_No_ERCTextColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_No_ERCTextColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The tie-in flag is read separately from Pref_No_ERC. Setting one never changes the
        ''' other.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_No_ERC_TieIn]() As String
            Get
                If Me.IsPref_No_ERC_TieInNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_No_ERC_TieInColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_No_ERC_TieInColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_No_ERC_TieInText]() As String
            Get
                If Me.IsPref_No_ERC_TieInTextNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_No_ERC_TieInTextColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_No_ERC_TieInTextColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' HLC preference, an optional string that reads as "" when the cell holds DBNull.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_No_HLC]() As String
            Get
                If Me.IsPref_No_HLCNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_No_HLCColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_No_HLCColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_No_HLCText]() As String
            Get
                If Me.IsPref_No_HLCTextNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_No_HLCTextColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_No_HLCTextColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Speed preference. Like the rest, it returns the stored string exactly as it is, with no
        ''' change of case or format.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_Speed]() As String
            Get
                If Me.IsPref_SpeedNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_SpeedColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_SpeedColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_SpeedText]() As String
            Get
                If Me.IsPref_SpeedTextNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_SpeedTextColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_SpeedTextColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Add-fees preference. Its text companion below is named Pref_AddFeeText and uses the
        ''' column and null check with that same name, so code that pairs the two by name must
        ''' follow that spelling.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_AddFees]() As String
            Get
                If Me.IsPref_AddFeesNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_AddFeesColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_AddFeesColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Reads the add-fee text column. It guards with IsPref_AddFeeTextNull, so an unset cell
        ''' gives "".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_AddFeeText]() As String
            Get
                If Me.IsPref_AddFeeTextNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_AddFeeTextColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_AddFeeTextColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Vary-payment preference and its text, read and written under the same empty-string rule.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_VaryPayment]() As String
            Get
                If Me.IsPref_VaryPaymentNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_VaryPaymentColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_VaryPaymentColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_VaryPaymentText]() As String
            Get
                If Me.IsPref_VaryPaymentTextNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_VaryPaymentTextColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_VaryPaymentTextColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Link-savings preference. The value is stored as a string, so any yes/no meaning is left
        ''' to the caller to interpret.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_LinkSavings]() As String
            Get
                If Me.IsPref_LinkSavingsNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_LinkSavingsColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_LinkSavingsColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_LinkSavingsText]() As String
            Get
                If Me.IsPref_LinkSavingsTextNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_LinkSavingsTextColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_LinkSavingsTextColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Income-change and expenditure-change preferences follow, each with a text column. An
        ''' unset cell reads as "".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_IncomeChange]() As String
            Get
                If Me.IsPref_IncomeChangeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_IncomeChangeColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_IncomeChangeColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_IncomeChangeText]() As String
            Get
                If Me.IsPref_IncomeChangeTextNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_IncomeChangeTextColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_IncomeChangeTextColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_ExpendChange]() As String
            Get
                If Me.IsPref_ExpendChangeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_ExpendChangeColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_ExpendChangeColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_ExpendChangeText]() As String
            Get
                If Me.IsPref_ExpendChangeTextNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_ExpendChangeTextColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_ExpendChangeTextColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Pay-off preference. Writing Me.Pref_PayOff = Me.Pref_PayOff on an unset row stores ""
        ''' and so clears its null state.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_PayOff]() As String
            Get
                If Me.IsPref_PayOffNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_PayOffColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_PayOffColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_PayOffText]() As String
            Get
                If Me.IsPref_PayOffTextNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_PayOffTextColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_PayOffTextColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Move-home preference and its text, following the same pattern as the other preference
        ''' pairs.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_MoveHome]() As String
            Get
                If Me.IsPref_MoveHomeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_MoveHomeColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_MoveHomeColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_MoveHomeText]() As String
            Get
                If Me.IsPref_MoveHomeTextNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_MoveHomeTextColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_MoveHomeTextColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Rate-movement concern and its text are the last preference pair. After them come the
        ''' attitude and loan figures, several of which are Integer and throw on DBNull.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_ConcernedAboutRatesMovements]() As String
            Get
                If Me.IsPref_ConcernedAboutRatesMovementsNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_ConcernedAboutRatesMovementsColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_ConcernedAboutRatesMovementsColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Pref_ConcernedAboutRatesMovementsText]() As String
            Get
                If Me.IsPref_ConcernedAboutRatesMovementsTextNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_ConcernedAboutRatesMovementsTextColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Pref_ConcernedAboutRatesMovementsTextColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Integer attitude value. There is no default for DBNull, so reading an unset cell throws
        ''' StrongTypingException; call the column's Is...Null check first when the value may be
        ''' missing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Attitude_InterestOnly]() As Integer
            Get
                Try
                    ' CType from Object to Integer also accepts values the language can convert,
                    ' such as a numeric string, while DBNull fails with InvalidCastException and
                    ' reaches the Catch below.
                    Return CType(Me(Me.tableffMortgage.Attitude_InterestOnlyColumn), Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Attitude_InterestOnly' in table 'ffMortgage' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableffMortgage.Attitude_InterestOnlyColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' This attitude column sits between two Integer attitudes but is a string, so it follows
        ''' the empty-string rule and never throws for DBNull.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Attitude_NoRepaymentMethod]() As String
            Get
                If Me.IsAttitude_NoRepaymentMethodNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Attitude_NoRepaymentMethodColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Attitude_NoRepaymentMethodColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Integer attitude guarded like Attitude_InterestOnly. If the cell holds 3, the getter
        ''' returns 3; if it holds DBNull, the getter throws StrongTypingException.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Attitude_Repayment]() As Integer
            Get
                Try
                    Return CType(Me(Me.tableffMortgage.Attitude_RepaymentColumn), Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Attitude_Repayment' in table 'ffMortgage' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableffMortgage.Attitude_RepaymentColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Loan purpose is optional text, and an unset cell reads as "".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Loan_Purpose]() As String
            Get
                If Me.IsLoan_PurposeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Loan_PurposeColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Loan_PurposeColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Valuation and the amounts below are Integer, so they hold whole numbers only. Reading an
        ''' unset one throws rather than returning 0, which keeps a missing figure from looking like
        ''' a real zero.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Valuation]() As Integer
            Get
                Try
                    Return CType(Me(Me.tableffMortgage.ValuationColumn), Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Valuation' in table 'ffMortgage' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableffMortgage.ValuationColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Purchase price, guarded the same way. A cell set to 250000 reads back as 250000.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Purchase_Price]() As Integer
            Get
                Try
                    Return CType(Me(Me.tableffMortgage.Purchase_PriceColumn), Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Purchase_Price' in table 'ffMortgage' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableffMortgage.Purchase_PriceColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Loan amount. An unset cell raises StrongTypingException whose message names Loan_Amount
        ''' and ffMortgage.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Loan_Amount]() As Integer
            Get
                Try
                    Return CType(Me(Me.tableffMortgage.Loan_AmountColumn), Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Loan_Amount' in table 'ffMortgage' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableffMortgage.Loan_AmountColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Interest-only part of the loan, kept in its own column. No check ties it to Loan_Amount,
        ''' so nothing here stops it from being larger.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [InterestOnly_Amount]() As Integer
            Get
                Try
                    Return CType(Me(Me.tableffMortgage.InterestOnly_AmountColumn), Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'InterestOnly_Amount' in table 'ffMortgage' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableffMortgage.InterestOnly_AmountColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Term is stored as a whole number with no unit conversion here. Reading it unset throws.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Term]() As Integer
            Get
                Try
                    Return CType(Me(Me.tableffMortgage.TermColumn), Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Term' in table 'ffMortgage' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableffMortgage.TermColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Deposit amount. Its setter takes Integer, so the cell cannot be set back to DBNull
        ''' through this property.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Deposit]() As Integer
            Get
                Try
                    Return CType(Me(Me.tableffMortgage.DepositColumn), Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Deposit' in table 'ffMortgage' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableffMortgage.DepositColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Deposit source is optional text that reads as "" when unset, unlike the Deposit amount
        ''' above it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Deposit_Source]() As String
            Get
                If Me.IsDeposit_SourceNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Deposit_SourceColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Deposit_SourceColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The first and second prove-income values sit in separate columns. Each returns "" on its
        ''' own when unset.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Prove_Income_1]() As String
            Get
                If Me.IsProve_Income_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Prove_Income_1Column), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Prove_Income_1Column) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Prove_Income_2]() As String
            Get
                If Me.IsProve_Income_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Prove_Income_2Column), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Prove_Income_2Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Existing lender is the last optional string; it reads as "" when the cell holds DBNull
        ''' and otherwise returns the stored text unchanged.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Exist_Lender]() As String
            Get
                If Me.IsExist_LenderNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Exist_LenderColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableffMortgage.Exist_LenderColumn) = value
            End Set
        End Property

    End Class

End Class
