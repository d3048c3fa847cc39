Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Client2Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KFICompleted() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.KFICompletedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KFICompleted' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.KFICompletedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PipelineCode() As String
            Get
                If Me.IsPipelineCodeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.PipelineCodeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.PipelineCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID_Verified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.ID_Verified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID_Verified_Date' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.ID_Verified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID_Verified_Notes() As String
            Get
                If Me.IsID_Verified_NotesNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.ID_Verified_NotesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.ID_Verified_NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Verified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Address_Verified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address_Verified_Date' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Address_Verified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Verified_Notes() As String
            Get
                If Me.IsAddress_Verified_NotesNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.Address_Verified_NotesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.Address_Verified_NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID_Verified_Date_2() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.ID_Verified_Date_2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID_Verified_Date_2' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.ID_Verified_Date_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID_Verified_Notes_2() As String
            Get
                If Me.IsID_Verified_Notes_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.ID_Verified_Notes_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.ID_Verified_Notes_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Verified_Date_2() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Address_Verified_Date_2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address_Verified_Date_2' in table 'Client2' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Address_Verified_Date_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Verified_Notes_2() As String
            Get
                If Me.IsAddress_Verified_Notes_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.Address_Verified_Notes_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.Address_Verified_Notes_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Verified_On_File() As Boolean
            Get
                If Me.IsVerified_On_FileNull Then
                    Return false
                Else
                    Return CType(Me(Me.tableClient2.Verified_On_FileColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableClient2.Verified_On_FileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Verified_On_File_2() As Boolean
            Get
                If Me.IsVerified_On_File_2Null Then
                    Return false
                Else
                    Return CType(Me(Me.tableClient2.Verified_On_File_2Column),Boolean)
                End If
            End Get
            Set
                Me(Me.tableClient2.Verified_On_File_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CloseRelationToAdvisor() As String
            Get
                Try 
                    Return CType(Me(Me.tableClient2.CloseRelationToAdvisorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CloseRelationToAdvisor' in table 'Client2' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.CloseRelationToAdvisorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Other_IncomeFrom_1() As String
            Get
                If (Me.IsOther_IncomeFrom_1Null = true) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClient2.Other_IncomeFrom_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.Other_IncomeFrom_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Other_IncomeFrom_2() As String
            Get
                If (Me.IsOther_IncomeFrom_2Null = true) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClient2.Other_IncomeFrom_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.Other_IncomeFrom_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SecondIncome1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.SecondIncome1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SecondIncome1' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.SecondIncome1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SecondIncome2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.SecondIncome2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SecondIncome2' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.SecondIncome2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InitialPropertyStatus() As String
            Get
                If (Me.IsInitialPropertyStatusNull = true) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClient2.InitialPropertyStatusColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.InitialPropertyStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InitialClientPosition() As String
            Get
                If (Me.IsInitialClientPositionNull = true) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClient2.InitialClientPositionColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.InitialClientPositionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InitialClientStatus() As String
            Get
                If (Me.IsInitialClientStatusNull = true) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClient2.InitialClientStatusColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.InitialClientStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumberOfDependants_1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.NumberOfDependants_1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfDependants_1' in table 'Client2' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.NumberOfDependants_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumberOfDependants_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.NumberOfDependants_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfDependants_2' in table 'Client2' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.NumberOfDependants_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FactFindReviewed() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.FactFindReviewedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FactFindReviewed' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.FactFindReviewedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Prev_Credit_issues_1() As String
            Get
                If (Me.IsPrev_Credit_issues_1Null = true) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClient2.Prev_Credit_issues_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.Prev_Credit_issues_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Prev_Credit_issues_2() As String
            Get
                If (Me.IsPrev_Credit_issues_2Null = true) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClient2.Prev_Credit_issues_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.Prev_Credit_issues_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Prev_Mortgage_Refused_1() As String
            Get
                If (Me.IsPrev_Mortgage_Refused_1Null = true) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClient2.Prev_Mortgage_Refused_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.Prev_Mortgage_Refused_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Prev_Mortgage_Refused_2() As String
            Get
                If (Me.IsPrev_Mortgage_Refused_2Null = true) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClient2.Prev_Mortgage_Refused_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.Prev_Mortgage_Refused_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Prev_CCJ_1() As String
            Get
                If (Me.IsPrev_CCJ_1Null = true) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClient2.Prev_CCJ_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.Prev_CCJ_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Prev_CCJ_2() As String
            Get
                If (Me.IsPrev_CCJ_2Null = true) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClient2.Prev_CCJ_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.Prev_CCJ_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Prev_Bankrupt_1() As String
            Get
                If (Me.IsPrev_Bankrupt_1Null = true) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClient2.Prev_Bankrupt_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.Prev_Bankrupt_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Prev_Bankrupt_2() As String
            Get
                If (Me.IsPrev_Bankrupt_2Null = true) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClient2.Prev_Bankrupt_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.Prev_Bankrupt_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Prev_Arrears_1() As String
            Get
                If (Me.IsPrev_Arrears_1Null = true) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClient2.Prev_Arrears_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.Prev_Arrears_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Prev_Arrears_2() As String
            Get
                If (Me.IsPrev_Arrears_2Null = true) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClient2.Prev_Arrears_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.Prev_Arrears_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUIDNull() As Boolean
            Return Me.IsNull(Me.tableClient2.UIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUIDNull()
            Me(Me.tableClient2.UIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableClient2.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableClient2.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableClient2.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableClient2.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAccountantRefNull() As Boolean
            Return Me.IsNull(Me.tableClient2.AccountantRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAccountantRefNull()
            Me(Me.tableClient2.AccountantRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIncome_GuaranteedNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Income_GuaranteedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIncome_GuaranteedNull()
            Me(Me.tableClient2.Income_GuaranteedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIncome_RegularNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Income_RegularColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIncome_RegularNull()
            Me(Me.tableClient2.Income_RegularColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsseYearsAccountsNull() As Boolean
            Return Me.IsNull(Me.tableClient2.seYearsAccountsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetseYearsAccountsNull()
            Me(Me.tableClient2.seYearsAccountsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsseYearLastNetNull() As Boolean
            Return Me.IsNull(Me.tableClient2.seYearLastNetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetseYearLastNetNull()
            Me(Me.tableClient2.seYearLastNetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsseYear2NetNull() As Boolean
            Return Me.IsNull(Me.tableClient2.seYear2NetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetseYear2NetNull()
            Me(Me.tableClient2.seYear2NetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsseYear3NetNull() As Boolean
            Return Me.IsNull(Me.tableClient2.seYear3NetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetseYear3NetNull()
            Me(Me.tableClient2.seYear3NetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOther_IncomeNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Other_IncomeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOther_IncomeNull()
            Me(Me.tableClient2.Other_IncomeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalIncomePANull() As Boolean
            Return Me.IsNull(Me.tableClient2.TotalIncomePAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalIncomePANull()
            Me(Me.tableClient2.TotalIncomePAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalNetIncomePerMonthNull() As Boolean
            Return Me.IsNull(Me.tableClient2.TotalNetIncomePerMonthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalNetIncomePerMonthNull()
            Me(Me.tableClient2.TotalNetIncomePerMonthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIncome_Guaranteed_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.Income_Guaranteed_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIncome_Guaranteed_2Null()
            Me(Me.tableClient2.Income_Guaranteed_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIncome_Regular_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.Income_Regular_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIncome_Regular_2Null()
            Me(Me.tableClient2.Income_Regular_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsseYearsAccounts_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.seYearsAccounts_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetseYearsAccounts_2Null()
            Me(Me.tableClient2.seYearsAccounts_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsseYearLastNet_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.seYearLastNet_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetseYearLastNet_2Null()
            Me(Me.tableClient2.seYearLastNet_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsseYear2Net_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.seYear2Net_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetseYear2Net_2Null()
            Me(Me.tableClient2.seYear2Net_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsseYear3Net_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.seYear3Net_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetseYear3Net_2Null()
            Me(Me.tableClient2.seYear3Net_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOther_Income_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.Other_Income_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOther_Income_2Null()
            Me(Me.tableClient2.Other_Income_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalIncomePA_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.TotalIncomePA_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalIncomePA_2Null()
            Me(Me.tableClient2.TotalIncomePA_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalNetIncomePerMonth_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.TotalNetIncomePerMonth_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalNetIncomePerMonth_2Null()
            Me(Me.tableClient2.TotalNetIncomePerMonth_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBudget_HPNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Budget_HPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBudget_HPNull()
            Me(Me.tableClient2.Budget_HPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBudget_Other_LoanNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Budget_Other_LoanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBudget_Other_LoanNull()
            Me(Me.tableClient2.Budget_Other_LoanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBudget_Credit_CardNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Budget_Credit_CardColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBudget_Credit_CardNull()
            Me(Me.tableClient2.Budget_Credit_CardColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBudget_MaintenanceNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Budget_MaintenanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBudget_MaintenanceNull()
            Me(Me.tableClient2.Budget_MaintenanceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBudget_Utility_BillsNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Budget_Utility_BillsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBudget_Utility_BillsNull()
            Me(Me.tableClient2.Budget_Utility_BillsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBudget_Council_TaxNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Budget_Council_TaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBudget_Council_TaxNull()
            Me(Me.tableClient2.Budget_Council_TaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBudget_Telephone_MobileNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Budget_Telephone_MobileColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBudget_Telephone_MobileNull()
            Me(Me.tableClient2.Budget_Telephone_MobileColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBudget_Food_ClothingNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Budget_Food_ClothingColumn)
        End Function
        
    End Class
    
End Class
