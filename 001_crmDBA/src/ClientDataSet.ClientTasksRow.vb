' Provides typed, per-column access to rows of two tables in ClientDataSet. Custom_FieldsRow adds
' a null test and a null setter for each of its numbered fields and UID. ClientTasksRow wraps each
' ClientTasks column in a property and adds an IsXNull/SetXNull pair. Every accessor reads or
' writes the row's own indexer using a column object from the owning typed table, so values live
' in DataRow storage and only the table reference is cached. Getters follow one of two null
' policies: some columns return "" or False for DBNull, while the others throw
' StrongTypingException, so callers must test IsXNull first. Option Strict Off lets the CType
' casts and Object-typed indexer writes compile with runtime conversions.
Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Custom_FieldsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Returns True only when Field2 currently holds DBNull. DataRow.IsNull compares the stored
        ''' value with DBNull, so an empty string in Field2 counts as a value and gives False. The
        ''' DebuggerNonUserCode attribute makes the debugger step over this member when Just My Code
        ''' is on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsField2Null() As Boolean
            Return Me.IsNull(Me.tableCustom_Fields.Field2Column)
        End Function
        
        ''' <summary>
        ''' Clears Field2 by writing Convert.DBNull, the DBNull.Value singleton, through the row
        ''' indexer. If the row is already in its table and Unchanged, the write moves RowState to
        ''' Modified, so the data set reports a change until AcceptChanges runs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetField2Null()
            Me(Me.tableCustom_Fields.Field2Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Field3 through Field15 repeat the Field2 pattern. Each Is/Set pair names exactly one
        ''' column object of the Custom_Fields table and touches no other field, so clearing one
        ''' field leaves its neighbours as they were.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsField3Null() As Boolean
            Return Me.IsNull(Me.tableCustom_Fields.Field3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetField3Null()
            Me(Me.tableCustom_Fields.Field3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsField4Null() As Boolean
            Return Me.IsNull(Me.tableCustom_Fields.Field4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetField4Null()
            Me(Me.tableCustom_Fields.Field4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsField5Null() As Boolean
            Return Me.IsNull(Me.tableCustom_Fields.Field5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetField5Null()
            Me(Me.tableCustom_Fields.Field5Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Pairs like this one can be used together to reset a field and confirm the reset.
        ''' Example: after SetField6Null, IsField6Null returns True, and stays True until something
        ''' else is written to that column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsField6Null() As Boolean
            Return Me.IsNull(Me.tableCustom_Fields.Field6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetField6Null()
            Me(Me.tableCustom_Fields.Field6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsField7Null() As Boolean
            Return Me.IsNull(Me.tableCustom_Fields.Field7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetField7Null()
            Me(Me.tableCustom_Fields.Field7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsField8Null() As Boolean
            Return Me.IsNull(Me.tableCustom_Fields.Field8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetField8Null()
            Me(Me.tableCustom_Fields.Field8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsField9Null() As Boolean
            Return Me.IsNull(Me.tableCustom_Fields.Field9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetField9Null()
            Me(Me.tableCustom_Fields.Field9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsField10Null() As Boolean
            Return Me.IsNull(Me.tableCustom_Fields.Field10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetField10Null()
            Me(Me.tableCustom_Fields.Field10Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Reads the current version of the field. On a row inside BeginEdit, a SetField11Null
        ''' still pending is already visible here, and CancelEdit would put the old value back.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsField11Null() As Boolean
            Return Me.IsNull(Me.tableCustom_Fields.Field11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetField11Null()
            Me(Me.tableCustom_Fields.Field11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsField12Null() As Boolean
            Return Me.IsNull(Me.tableCustom_Fields.Field12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetField12Null()
            Me(Me.tableCustom_Fields.Field12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsField13Null() As Boolean
            Return Me.IsNull(Me.tableCustom_Fields.Field13Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetField13Null()
            Me(Me.tableCustom_Fields.Field13Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsField14Null() As Boolean
            Return Me.IsNull(Me.tableCustom_Fields.Field14Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetField14Null()
            Me(Me.tableCustom_Fields.Field14Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsField15Null() As Boolean
            Return Me.IsNull(Me.tableCustom_Fields.Field15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetField15Null()
            Me(Me.tableCustom_Fields.Field15Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Applies the same DBNull test to the UID column of Custom_Fields, independent of the UID
        ''' column of ClientTasks further down.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUIDNull() As Boolean
            Return Me.IsNull(Me.tableCustom_Fields.UIDColumn)
        End Function
        
        ''' <summary>
        ''' Writes DBNull to the Custom_Fields UID. If that column has AllowDBNull set to False, the
        ''' DataRow rejects the write with NoNullAllowedException instead of storing it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUIDNull()
            Me(Me.tableCustom_Fields.UIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ClientTasksRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Rows receive a DataRowBuilder from their DataTable, and Friend scope keeps code outside
        ''' the assembly from constructing rows directly. Create new task rows through the table's
        ''' NewRow so this constructor runs with the right builder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the owning table, cast to ClientTasksDataTable, so every property and Is/Set
            ' method below can reach its typed column objects without casting again. All of them
            ' depend on this field being set here. If the row's table were any other DataTable
            ' type, this CType would throw InvalidCastException.
            Me.tableClientTasks = CType(Me.Table,ClientTasksDataTable)
        End Sub
        
        ''' <summary>
        ''' The getter casts with no DBNull test. A DBNull ClientRef makes CType itself throw
        ''' InvalidCastException, unwrapped, rather than the StrongTypingException raised by the
        ''' guarded Date and Integer columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef As String
            Get
                Return CType(Me(Me.tableClientTasks.ClientRefColumn),String)
            End Get
            Set
                ' Boxes the String into the Object indexer. The DataRow converts it to the
                ' column's declared DataType and raises ArgumentException if that conversion is
                ' impossible.
                Me(Me.tableClientTasks.ClientRefColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' This getter tolerates null: DBNull yields String.Empty, so reading ProductID never
        ''' throws. The cost is that a stored empty string and a null read back identically; use
        ''' IsProductIDNull when the difference matters.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProductID As String
            Get
                If Me.IsProductIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientTasks.ProductIDColumn),String)
                End If
            End Get
            Set
                ' Assigning String.Empty stores an empty string, not DBNull, so IsProductIDNull
                ' stays False afterwards. SetProductIDNull is the call that clears the field.
                Me(Me.tableClientTasks.ProductIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' TaskID is read like ClientRef, with an unguarded cast. Reading a row whose TaskID is
        ''' DBNull fails at CType with InvalidCastException, so code handling partly filled rows
        ''' should check the value before using this property.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TaskID As String
            Get
                Return CType(Me(Me.tableClientTasks.TaskIDColumn),String)
            End Get
            Set
                Me(Me.tableClientTasks.TaskIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The "" returned for DBNull equals the String.Empty used by ProductID and
        ''' AppointmentLocation, so the two spellings behave the same for callers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GroupName As String
            Get
                If Me.IsGroupNameNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientTasks.GroupNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientTasks.GroupNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Worked example: after SetDescriptionNull the getter returns "" and IsDescriptionNull is
        ''' True. After Description = "Call back" the getter returns "Call back" and
        ''' IsDescriptionNull turns False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description As String
            Get
                If Me.IsDescriptionNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientTasks.DescriptionColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientTasks.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Notes As String
            Get
                ' The null test must run before the cast. Without it, CType would meet DBNull on
                ' the next branch and throw InvalidCastException, because DBNull does not convert
                ' to String.
                If Me.IsNotesNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientTasks.NotesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientTasks.NotesColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same default-to-empty policy as Notes. A UserRef of "" therefore never tells
        ''' whether a user was assigned; IsUserRefNull does.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserRef As String
            Get
                If Me.IsUserRefNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientTasks.UserRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientTasks.UserRefColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' This getter is strict. If DateDue holds DBNull, CType to Date throws
        ''' InvalidCastException, which is rethrown as StrongTypingException with the original kept
        ''' as InnerException. Call IsDateDueNull before reading to avoid the exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateDue As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientTasks.DateDueColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateDue' in table 'ClientTasks' is DBNull.", e)
                End Try
            End Get
            Set
                ' Date is a value type, so this setter always stores some date and cannot clear
                ' the field. Removing a due date takes SetDateDueNull.
                Me(Me.tableClientTasks.DateDueColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Priority is returned as text with "" for DBNull, so comparisons against a priority
        ''' string never hit a null reference, but "" must be handled as "no priority".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Priority As String
            Get
                If Me.IsPriorityNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientTasks.PriorityColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientTasks.PriorityColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: a row whose Status was cleared with SetStatusNull reads back as "", and writing
        ''' Status = "Open" makes IsStatusNull return False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status As String
            Get
                If Me.IsStatusNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientTasks.StatusColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientTasks.StatusColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DBNull maps to False, so an unset flag reads the same as one set to False. Example:
        ''' after SetFurther_Action_ReqNull the getter returns False while IsFurther_Action_ReqNull
        ''' returns True, which is the only way to tell the two apart.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Further_Action_Req As Boolean
            Get
                If Me.IsFurther_Action_ReqNull Then
                    Return False
                Else
                    Return CType(Me(Me.tableClientTasks.Further_Action_ReqColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableClientTasks.Further_Action_ReqColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the default-to-empty policy, so reading it is safe whatever Further_Action_Req
        ''' holds. The two columns are stored independently and nothing here keeps them consistent.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Further_Action As String
            Get
                If Me.IsFurther_ActionNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientTasks.Further_ActionColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientTasks.Further_ActionColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer getter with no default. Example: a stored 7 returns 7; after
        ''' SetFurther_Action_daysNull, reading throws StrongTypingException while
        ''' IsFurther_Action_daysNull returns True. A missing count is never silently read as 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Further_Action_days As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClientTasks.Further_Action_daysColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Further_Action_days' in table 'ClientTasks' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                ' The Integer is boxed into the indexer as given. Any range rule for the number of
                ' days is left to the column and its callers.
                Me(Me.tableClientTasks.Further_Action_daysColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A strict Date getter like DateDue. Test IsFurther_Action_completeNull first, because a
        ''' DBNull value surfaces as StrongTypingException, not as a default date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Further_Action_complete As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientTasks.Further_Action_completeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Further_Action_complete' in table 'ClientTasks' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientTasks.Further_Action_completeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Complete is a Date, not a flag, so a task's completion state is read through
        ''' IsCompleteNull. Reading Complete on an incomplete task whose column is DBNull throws
        ''' StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Complete As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientTasks.CompleteColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Complete' in table 'ClientTasks' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writing any Date, including Date.MinValue, stores a real value and makes
                ' IsCompleteNull False. Only SetCompleteNull returns the field to DBNull.
                Me(Me.tableClientTasks.CompleteColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer getter that throws StrongTypingException on DBNull. Summing Time_Spent across
        ''' rows therefore needs an IsTime_SpentNull check on each row, or one unset row aborts the
        ''' total.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Time_Spent As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClientTasks.Time_SpentColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Time_Spent' in table 'ClientTasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientTasks.Time_SpentColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns "" for DBNull, as do Message_Type, Address_To and DocRef below. These four can
        ''' be read unconditionally when composing output from a row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Message_To As String
            Get
                If Me.IsMessage_ToNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientTasks.Message_ToColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientTasks.Message_ToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Message_Type As String
            Get
                If Me.IsMessage_TypeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientTasks.Message_TypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientTasks.Message_TypeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Address_To is stored and returned verbatim. No format checks happen in this accessor;
        ''' the getter only substitutes "" for DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_To As String
            Get
                If Me.IsAddress_ToNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientTasks.Address_ToColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientTasks.Address_ToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DocRef As String
            Get
                If Me.IsDocRefNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientTasks.DocRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientTasks.DocRefColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Strict Date getter. Reading Created_Date on a row that has not yet been given a creation
        ''' date throws StrongTypingException, so set it before code that reads it runs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientTasks.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'ClientTasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientTasks.Created_DateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Created_By is text yet uses the throwing pattern, unlike Notes or UserRef. A DBNull here
        ''' raises StrongTypingException rather than returning "", which matters when copying rows
        ''' generically through these properties.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By As String
            Get
                Try 
                    Return CType(Me(Me.tableClientTasks.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'ClientTasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientTasks.Created_ByColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Last_Modified_Date and Last_Modified_By are separate columns that nothing in this class
        ''' updates together. Code that writes one should write the other too if the pair must stay
        ''' consistent.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientTasks.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'ClientTasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientTasks.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text getter with the throwing policy. A DBNull Last_Modified_By raises
        ''' StrongTypingException carrying the InvalidCastException as its InnerException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By As String
            Get
                Try 
                    Return CType(Me(Me.tableClientTasks.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'ClientTasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientTasks.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns "" for DBNull. Unlike the audit columns above, an unset AdminRef can be read
        ''' freely.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AdminRef As String
            Get
                If Me.IsAdminRefNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientTasks.AdminRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientTasks.AdminRefColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text getter that throws on DBNull. Check IsAppointmentUIDNull first when a task may have
        ''' no linked appointment.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AppointmentUID As String
            Get
                Try 
                    Return CType(Me(Me.tableClientTasks.AppointmentUIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AppointmentUID' in table 'ClientTasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientTasks.AppointmentUIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' This UID belongs to ClientTasks and is separate from Custom_Fields' UID. It uses the
        ''' throwing policy, so a row without a UID fails on read rather than yielding "".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID As String
            Get
                Try 
                    Return CType(Me(Me.tableClientTasks.UIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UID' in table 'ClientTasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientTasks.UIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns String.Empty for DBNull, so a task with no appointment location reads as an
        ''' empty string without throwing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AppointmentLocation As String
            Get
                If Me.IsAppointmentLocationNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientTasks.AppointmentLocationColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientTasks.AppointmentLocationColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each ClientTasks Is/Set pair from here on works like the Custom_Fields ones: IsNull
        ''' tests the current value against DBNull, and the setter writes Convert.DBNull through the
        ''' indexer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProductIDNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.ProductIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProductIDNull()
            Me(Me.tableClientTasks.ProductIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGroupNameNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.GroupNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGroupNameNull()
            Me(Me.tableClientTasks.GroupNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableClientTasks.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesNull()
            Me(Me.tableClientTasks.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserRefNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.UserRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserRefNull()
            Me(Me.tableClientTasks.UserRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' This is the guard to call before DateDue. Example: If Not row.IsDateDueNull Then d =
        ''' row.DateDue reads the date only when one is stored, so StrongTypingException is never
        ''' raised.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateDueNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.DateDueColumn)
        End Function
        
        ''' <summary>
        ''' Clearing DateDue is the only way to return this Date column to "no value". Writing a
        ''' Date through the property always leaves IsDateDueNull False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateDueNull()
            Me(Me.tableClientTasks.DateDueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPriorityNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.PriorityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPriorityNull()
            Me(Me.tableClientTasks.PriorityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.StatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusNull()
            Me(Me.tableClientTasks.StatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Needed to tell an unset Further_Action_Req from False, since the Boolean getter maps
        ''' both to False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFurther_Action_ReqNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.Further_Action_ReqColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFurther_Action_ReqNull()
            Me(Me.tableClientTasks.Further_Action_ReqColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFurther_ActionNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.Further_ActionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFurther_ActionNull()
            Me(Me.tableClientTasks.Further_ActionColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the Integer getter. Checking it first lets callers substitute their own
        ''' default, such as 0, instead of catching StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFurther_Action_daysNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.Further_Action_daysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFurther_Action_daysNull()
            Me(Me.tableClientTasks.Further_Action_daysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFurther_Action_completeNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.Further_Action_completeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFurther_Action_completeNull()
            Me(Me.tableClientTasks.Further_Action_completeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Since Complete holds a date rather than a flag, this test is the direct "task is not
        ''' completed" check: True means no completion date is stored.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompleteNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.CompleteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompleteNull()
            Me(Me.tableClientTasks.CompleteColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Check per row before adding Time_Spent into totals, because the Integer getter throws
        ''' for DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTime_SpentNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.Time_SpentColumn)
        End Function
        
        ''' <summary>
        ''' Removes the stored time. Afterwards Time_Spent cannot be read until a new Integer is
        ''' written, because the getter throws for DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTime_SpentNull()
            Me(Me.tableClientTasks.Time_SpentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMessage_ToNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.Message_ToColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMessage_ToNull()
            Me(Me.tableClientTasks.Message_ToColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMessage_TypeNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.Message_TypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMessage_TypeNull()
            Me(Me.tableClientTasks.Message_TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_ToNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.Address_ToColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_ToNull()
            Me(Me.tableClientTasks.Address_ToColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDocRefNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.DocRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDocRefNull()
            Me(Me.tableClientTasks.DocRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for Created_Date. A False result guarantees the strict getter will not throw for
        ''' DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableClientTasks.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Required before reading Created_By, whose String getter throws rather than returning ""
        ''' when the field is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableClientTasks.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableClientTasks.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.Last_Modified_ByColumn)
        End Function
        
        ''' <summary>
        ''' Writes DBNull to Last_Modified_By. If the column disallows nulls, the DataRow raises
        ''' NoNullAllowedException and the old value stays.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableClientTasks.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdminRefNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.AdminRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdminRefNull()
            Me(Me.tableClientTasks.AdminRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' A True result here means reading AppointmentUID would throw StrongTypingException, so
        ''' branch on this before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAppointmentUIDNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.AppointmentUIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAppointmentUIDNull()
            Me(Me.tableClientTasks.AppointmentUIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the ClientTasks UID column, not the Custom_Fields one of the same name, because it
        ''' reads the column through tableClientTasks.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUIDNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.UIDColumn)
        End Function
        
        ''' <summary>
        ''' Clearing the task UID leaves every other column untouched. Reading UID afterwards throws
        ''' StrongTypingException until a new value is assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUIDNull()
            Me(Me.tableClientTasks.UIDColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
