' Exposes typed read and write properties over the cells of a Client DataRow, converting between
' the row's untyped Object values and String, Integer, Byte or Date. Each getter finds its cell
' through Me(column), taking the column object from the row's tableClient field. Each setter
' writes back through the same indexer. Text properties test their column for null first and
' return an empty string for a null cell. Number and date properties cast directly and turn a
' failed cast into a StrongTypingException, so callers that may meet unset number or date columns
' must test for null before reading.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data


Partial Public Class ClientDataSet
    Inherits DataSet
    
    Partial Public Class ClientRow
        Inherits DataRow
        
        ''' <summary>
        ''' DebuggerNonUserCodeAttribute makes the debugger treat this accessor as non-user code.
        ''' With Just My Code on, stepping passes over it, and an exception raised inside it is
        ''' reported at the caller's line.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousAddress_Line4_1() As String
            Get
                ' The null test must come before the CType. Converting a DBNull cell straight to
                ' String raises InvalidCastException in Visual Basic, so without this test every
                ' unset text column would throw on read.
                If Me.IsPreviousAddress_Line4_1Null Then
                    ' Returning an empty string means a caller cannot tell an unset column from
                    ' one that holds an empty string, because both read as empty here.
                    Return ""
                Else
                    ' Me(column) reads the row's default version: the proposed value while an edit
                    ' begun with BeginEdit is open, otherwise the current value. Reading a deleted
                    ' row raises DeletedRowInaccessibleException instead of returning text.
                    Return CType(Me(Me.tableClient.PreviousAddress_Line4_1Column),String)
                End If
            End Get
            Set
                ' Assignment goes through the DataRow indexer, which checks the value against the
                ' column's type and constraints, raises the table's column-change events and marks
                ' an unchanged row as modified. The getter gives empty text for null, so reading
                ' an unset column and writing the result back stores an empty string where the
                ' cell held DBNull.
                Me(Me.tableClient.PreviousAddress_Line4_1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Post codes are kept as plain text. The setter applies no format or length check of its
        ''' own, so any limit comes only from the DataColumn definition.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousAddress_PostCode_1() As String
            Get
                If Me.IsPreviousAddress_PostCode_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.PreviousAddress_PostCode_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.PreviousAddress_PostCode_1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Number properties follow a second pattern. They have no null test, and the getter relies
        ''' on the cast failing for a DBNull cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousAddress_Years_1() As Integer
            Get
                ' The Try covers only the conversion, so only an InvalidCastException is
                ' translated. Other exceptions from reading the cell, such as reading a deleted
                ' row, pass through unchanged.
                Try 
                    ' With Option Strict Off, CType to Integer is a runtime conversion. A boxed
                    ' Integer unboxes directly, and a cell holding another numeric type or numeric
                    ' text is converted by Visual Basic's rules; for example, text "3" becomes 3.
                    Return CType(Me(Me.tableClient.PreviousAddress_Years_1Column),Integer)
                Catch e As InvalidCastException
                    ' The InvalidCastException is wrapped rather than discarded, so InnerException
                    ' keeps the original conversion message while the outer message names the
                    ' column and DBNull.
                    Throw New StrongTypingException("The value for column 'PreviousAddress_Years_1' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                ' The setter takes a non-nullable Integer, so it cannot clear the column.
                ' Assigning 0 stores the number 0, which then reads back as 0 instead of raising
                ' the DBNull error.
                Me(Me.tableClient.PreviousAddress_Years_1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing here relates months to years or caps the range. Assigning 14 stores 14 and reads
        ''' back 14, and negative values pass through as well unless a column constraint rejects
        ''' them.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousAddress_Months_1() As Integer
            Get
                ' On a fresh row this throws StrongTypingException until a value is assigned,
                ' unless the column gave the row a default value when the row was created.
                Try 
                    Return CType(Me(Me.tableClient.PreviousAddress_Months_1Column),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'PreviousAddress_Months_1' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.PreviousAddress_Months_1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Relationship text follows the string pattern. An unset value reads as empty text, so it
        ''' can be compared with an empty string without a separate null test.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Relationship_1() As String
            Get
                If Me.IsRelationship_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Relationship_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Relationship_1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Income is held as a whole-number Integer. If the cell holds a wider number outside the
        ''' Integer range, the conversion throws OverflowException, which this Catch does not
        ''' handle, so it reaches the caller without the DBNull wrapping.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Basic_Income_1() As Integer
            Get
                Try 
                    ' If the cell holds a Decimal or Double, the conversion rounds halves to the
                    ' even neighbour, so 2.5 becomes 2 and 3.5 becomes 4.
                    Return CType(Me(Me.tableClient.Basic_Income_1Column),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Basic_Income_1' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.Basic_Income_1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each doctor address line is a separate column with its own null state. Line1 can be set
        ''' while Line2 reads as empty text, and nothing here joins the lines into one address.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DoctorAddress_Line1_1() As String
            Get
                If Me.IsDoctorAddress_Line1_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.DoctorAddress_Line1_1Column),String)
                End If
            End Get
            Set
                ' Writing one line leaves the other lines untouched, so clearing a whole address
                ' means assigning each of its columns separately.
                Me(Me.tableClient.DoctorAddress_Line1_1Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DoctorAddress_Line2_1() As String
            Get
                If Me.IsDoctorAddress_Line2_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.DoctorAddress_Line2_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.DoctorAddress_Line2_1Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DoctorAddress_Line3_1() As String
            Get
                If Me.IsDoctorAddress_Line3_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.DoctorAddress_Line3_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.DoctorAddress_Line3_1Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DoctorAddress_Line4_1() As String
            Get
                If Me.IsDoctorAddress_Line4_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.DoctorAddress_Line4_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.DoctorAddress_Line4_1Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DoctorAddress_PostCode_1() As String
            Get
                If Me.IsDoctorAddress_PostCode_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.DoctorAddress_PostCode_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.DoctorAddress_PostCode_1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The employer address uses the same layout of four text lines plus a post code as the
        ''' doctor and previous addresses, and each line is read and written independently.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployerAddress_Line1_1() As String
            Get
                If Me.IsEmployerAddress_Line1_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.EmployerAddress_Line1_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.EmployerAddress_Line1_1Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployerAddress_Line2_1() As String
            Get
                If Me.IsEmployerAddress_Line2_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.EmployerAddress_Line2_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.EmployerAddress_Line2_1Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployerAddress_Line3_1() As String
            Get
                If Me.IsEmployerAddress_Line3_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.EmployerAddress_Line3_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.EmployerAddress_Line3_1Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployerAddress_Line4_1() As String
            Get
                If Me.IsEmployerAddress_Line4_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.EmployerAddress_Line4_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.EmployerAddress_Line4_1Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployerAddress_PostCode_1() As String
            Get
                If Me.IsEmployerAddress_PostCode_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.EmployerAddress_PostCode_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.EmployerAddress_PostCode_1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Employment length is split into separate Years and Months integer columns. Any total has
        ''' to be worked out by the caller; for example, 2 years and 3 months is 2 times 12 plus 3,
        ''' giving 27 months.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployedTime_Years_1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient.EmployedTime_Years_1Column),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'EmployedTime_Years_1' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.EmployedTime_Years_1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Years and Months are independent columns, so one can be set while the other is DBNull.
        ''' Reading the unset one throws even when its partner has a value.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployedTime_Months_1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient.EmployedTime_Months_1Column),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'EmployedTime_Months_1' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.EmployedTime_Months_1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' From here on the same columns repeat with the suffix _2, each backed by its own cell in
        ''' the same row. Setting Title_2 therefore leaves every _1 column as it was.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Title_2() As String
            Get
                ' As with the _1 text columns, null reads as empty text. A row that never had its
                ' _2 fields filled in yields empty strings for all of them instead of throwing.
                If Me.IsTitle_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Title_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Title_2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' First name and surname are separate cells, so a blank FirstName_2 beside a filled
        ''' Surname_2 reads as an empty string plus the surname, with no error.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FirstName_2() As String
            Get
                If Me.IsFirstName_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.FirstName_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.FirstName_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Surname_2() As String
            Get
                If Me.IsSurname_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Surname_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Surname_2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' PreviousSurname_2 is stored apart from Surname_2, and assigning Surname_2 does not move
        ''' its old value here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousSurname_2() As String
            Get
                If Me.IsPreviousSurname_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.PreviousSurname_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.PreviousSurname_2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A date of birth has no empty-text fallback. An unset DOB_2 raises StrongTypingException,
        ''' so callers must test for null first if the second set may be blank.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DOB_2() As Date
            Get
                Try 
                    ' CType to Date unboxes a DateTime cell directly. A text cell would instead be
                    ' parsed by Visual Basic's date conversion, which follows the current culture.
                    Return CType(Me(Me.tableClient.DOB_2Column),Date)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'DOB_2' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                ' The whole Date is stored, time of day included. The setter neither strips the
                ' time nor checks the value against AgeNext_2.
                Me(Me.tableClient.DOB_2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' AgeNext_2 is a Byte, which limits it to 0 through 255. It is stored independently of
        ''' DOB_2, and nothing here recomputes it when the date changes.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgeNext_2() As Byte
            Get
                Try 
                    ' If the cell holds a wider number above 255 or below 0, the conversion throws
                    ' OverflowException. That exception is not caught, so it surfaces without the
                    ' StrongTypingException wrapping.
                    Return CType(Me(Me.tableClient.AgeNext_2Column),Byte)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'AgeNext_2' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                ' Under Option Strict Off a caller may pass an Integer here. A value of 30
                ' converts to Byte 30, while 300 throws OverflowException at the call before the
                ' row is touched.
                Me(Me.tableClient.AgeNext_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaritalStatus_2() As String
            Get
                If Me.IsMaritalStatus_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.MaritalStatus_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.MaritalStatus_2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sex_2 and Smoker_2 are free text. These accessors enforce no fixed set of values, so any
        ''' string the caller assigns is stored.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sex_2() As String
            Get
                If Me.IsSex_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Sex_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Sex_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Smoker_2() As String
            Get
                If Me.IsSmoker_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Smoker_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Smoker_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Nationality_2() As String
            Get
                If Me.IsNationality_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Nationality_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Nationality_2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The present address block for the second set has the same shape as the first set's
        ''' previous address: four text lines and a post code, each returning empty text for null,
        ''' followed by integer Years and Months that throw on DBNull.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PresentAddress_Line1_2() As String
            Get
                If Me.IsPresentAddress_Line1_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.PresentAddress_Line1_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.PresentAddress_Line1_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PresentAddress_Line2_2() As String
            Get
                If Me.IsPresentAddress_Line2_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.PresentAddress_Line2_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.PresentAddress_Line2_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PresentAddress_Line3_2() As String
            Get
                If Me.IsPresentAddress_Line3_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.PresentAddress_Line3_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.PresentAddress_Line3_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PresentAddress_Line4_2() As String
            Get
                If Me.IsPresentAddress_Line4_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.PresentAddress_Line4_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.PresentAddress_Line4_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PresentAddress_PostCode_2() As String
            Get
                If Me.IsPresentAddress_PostCode_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.PresentAddress_PostCode_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.PresentAddress_PostCode_2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the address lines above, this Years value has no empty fallback. A row with a
        ''' filled address but no duration still throws here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PresentAddress_Years_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient.PresentAddress_Years_2Column),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'PresentAddress_Years_2' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.PresentAddress_Years_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PresentAddress_Months_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient.PresentAddress_Months_2Column),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'PresentAddress_Months_2' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.PresentAddress_Months_2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Telephone numbers are strings, so spacing and a leading zero are kept exactly as
        ''' assigned, and nothing parses or normalises them.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Home_Tel_No_2() As String
            Get
                If Me.IsHome_Tel_No_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Home_Tel_No_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Home_Tel_No_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Work_Tel_No_2() As String
            Get
                If Me.IsWork_Tel_No_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Work_Tel_No_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Work_Tel_No_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mobile_Tel_No_2() As String
            Get
                If Me.IsMobile_Tel_No_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Mobile_Tel_No_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Mobile_Tel_No_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fax_2() As String
            Get
                If Me.IsFax_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Fax_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Fax_2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' No address-format check happens in this accessor. Any text is stored unless the
        ''' DataColumn itself rejects it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Email_2() As String
            Get
                If Me.IsEmail_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Email_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Email_2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The contact time is plain text, so nothing here interprets it as a time value or orders
        ''' rows by it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Best_Time_To_Contact_2() As String
            Get
                If Me.IsBest_Time_To_Contact_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Best_Time_To_Contact_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Best_Time_To_Contact_2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The National Insurance number is stored as assigned, spaces and letter case included.
        ''' Two spellings of the same number are therefore two different values to any comparison on
        ''' this column.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property National_InsuranceNo_2() As String
            Get
                If Me.IsNational_InsuranceNo_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.National_InsuranceNo_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.National_InsuranceNo_2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Employment status is free text. The employer and income properties below do not check
        ''' it, so they can hold values even when the status text is empty.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Employment_Status_2() As String
            Get
                If Me.IsEmployment_Status_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Employment_Status_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Employment_Status_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Occupation_2() As String
            Get
                If Me.IsOccupation_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Occupation_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Occupation_2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The second set's previous address repeats the same line-by-line pattern, with Line1 to
        ''' Line4 and the post code each mapped to their own _2 column.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousAddress_Line1_2() As String
            Get
                If Me.IsPreviousAddress_Line1_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.PreviousAddress_Line1_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.PreviousAddress_Line1_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousAddress_Line2_2() As String
            Get
                If Me.IsPreviousAddress_Line2_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.PreviousAddress_Line2_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.PreviousAddress_Line2_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousAddress_Line3_2() As String
            Get
                If Me.IsPreviousAddress_Line3_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.PreviousAddress_Line3_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.PreviousAddress_Line3_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousAddress_Line4_2() As String
            Get
                If Me.IsPreviousAddress_Line4_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.PreviousAddress_Line4_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.PreviousAddress_Line4_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousAddress_PostCode_2() As String
            Get
                If Me.IsPreviousAddress_PostCode_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.PreviousAddress_PostCode_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.PreviousAddress_PostCode_2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading the second set's previous-address duration before it is filled raises
        ''' StrongTypingException. Its message names PreviousAddress_Years_2, which identifies the
        ''' blank column.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousAddress_Years_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient.PreviousAddress_Years_2Column),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'PreviousAddress_Years_2' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.PreviousAddress_Years_2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' As with the other Months columns, no check here keeps the value within 0 through 11.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousAddress_Months_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient.PreviousAddress_Months_2Column),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'PreviousAddress_Months_2' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.PreviousAddress_Months_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Relationship_2() As String
            Get
                If Me.IsRelationship_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Relationship_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Relationship_2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Basic_Income_2 is kept separately from Basic_Income_1. Any joint figure must be summed
        ''' by the caller; for example, 20000 plus 15000 gives 35000. An unset side throws instead
        ''' of counting as 0.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Basic_Income_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient.Basic_Income_2Column),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Basic_Income_2' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.Basic_Income_2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Doctor address lines for the second set are independent cells. Giving them the same
        ''' values as the first set means assigning each _2 column explicitly.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DoctorAddress_Line1_2() As String
            Get
                If Me.IsDoctorAddress_Line1_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.DoctorAddress_Line1_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.DoctorAddress_Line1_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DoctorAddress_Line2_2() As String
            Get
                If Me.IsDoctorAddress_Line2_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.DoctorAddress_Line2_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.DoctorAddress_Line2_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DoctorAddress_Line3_2() As String
            Get
                If Me.IsDoctorAddress_Line3_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.DoctorAddress_Line3_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.DoctorAddress_Line3_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DoctorAddress_Line4_2() As String
            Get
                If Me.IsDoctorAddress_Line4_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.DoctorAddress_Line4_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.DoctorAddress_Line4_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DoctorAddress_PostCode_2() As String
            Get
                If Me.IsDoctorAddress_PostCode_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.DoctorAddress_PostCode_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.DoctorAddress_PostCode_2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Employer address columns for the second set return empty text for null, so an employer
        ''' that was never entered reads as five empty strings, not as an error.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployerAddress_Line1_2() As String
            Get
                If Me.IsEmployerAddress_Line1_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.EmployerAddress_Line1_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.EmployerAddress_Line1_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployerAddress_Line2_2() As String
            Get
                If Me.IsEmployerAddress_Line2_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.EmployerAddress_Line2_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.EmployerAddress_Line2_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployerAddress_Line3_2() As String
            Get
                If Me.IsEmployerAddress_Line3_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.EmployerAddress_Line3_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.EmployerAddress_Line3_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployerAddress_Line4_2() As String
            Get
                If Me.IsEmployerAddress_Line4_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.EmployerAddress_Line4_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.EmployerAddress_Line4_2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployerAddress_PostCode_2() As String
            Get
                If Me.IsEmployerAddress_PostCode_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.EmployerAddress_PostCode_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.EmployerAddress_PostCode_2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' This duration column behaves like EmployedTime_Years_1. An unset cell throws
        ''' StrongTypingException, so a row that records a second employer address but no years
        ''' still fails on this read.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployedTime_Years_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient.EmployedTime_Years_2Column),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'EmployedTime_Years_2' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writing a number here changes only this cell. The DataRow converts the boxed
                ' Integer to the column's declared type, and a value the column cannot hold raises
                ' an exception from the indexer.
                Me(Me.tableClient.EmployedTime_Years_2Column) = value
            End Set
        End Property
        
    End Class
    
End Class
