' Describes the columns of a database view for a report builder and supplies fixed value lists for
' date-based filters. AdvancedFilters builds its five entries once, in its constructor.
' Field.GetFields reads a view's column names and SQL data types from INFORMATION_SCHEMA and maps
' each type to an EType. GetProbableValues uses that EType to return either fixed choices or up to
' 30 distinct values queried from the view, optionally limited to the current user or branch
' through Reports settings. The shared helpers reorder or sort a List(Of Field) in place, and
' Fields wraps such a list.
Namespace KeyReporting
Public Class AdvancedFilters
    Sub New()
        ReDim filters(4)
        ' AdvancedFilter is a structure, so each assignment into filters copies tempFilter;
        ' renaming and reusing the same variable afterwards leaves the stored entries unchanged.
        Dim tempFilter As New AdvancedFilter

        'set specific date field
        tempFilter.Name = "Specific date"
        ' The specific-date entry gets no Values, so its list stays Nothing.
        filters(0) = tempFilter

        Dim fieldArray() As Integer
        Dim x As Integer
        'set day field
        tempFilter.Name = "day"
        ' ReDim creates a new array each time, so the arrays already stored in earlier entries are
        ' not overwritten by the next list.
        ReDim fieldArray(30)
        For x = 1 To 31
            fieldArray(x - 1) = x
        Next
        tempFilter.Values = fieldArray
        filters(1) = tempFilter

        'set month field
        ReDim fieldArray(11)
        tempFilter.Name = "month"
        For x = 1 To 12
            fieldArray(x - 1) = x
        Next
        tempFilter.Values = fieldArray
        filters(2) = tempFilter

        'set year field
        ReDim fieldArray(113)
        tempFilter.Name = "year"
        Dim i As Integer = 0
        ' This gives 114 years, from 108 years back to 5 years ahead, exactly filling indexes 0 to
        ' 113; if the current year is Y, the reversed list runs Y+5, Y+4 … Y-108, newest first.
        For y As Integer = Date.Today.Year - 108 To Date.Today.Year + 5
            fieldArray(i) = y
            i += 1
        Next
        'reverse array
        Array.Reverse(fieldArray)
        tempFilter.Values = fieldArray
        filters(3) = tempFilter

        'set quarter field
        ReDim fieldArray(3)
        tempFilter.Name = "quarter"
        For x = 1 To 4
            fieldArray(x - 1) = x
        Next
        tempFilter.Values = fieldArray
        filters(4) = tempFilter

    End Sub

    ''' <summary>
    ''' The constructor fills this in the order specific date, day, month, year, quarter, so callers
    ''' can rely on those indexes.
    ''' </summary>
    Public filters() As AdvancedFilter

End Class

Public Structure AdvancedFilter
    Public _Name As String
    Public _Values As Integer()

    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal Value As String)
            _Name = Value
        End Set
    End Property

    Public Property Values() As Integer()
        Get
            Return _Values
        End Get
        Set(ByVal Value As Integer())
            _Values = Value
        End Set
    End Property

End Structure
''' <summary>
''' A report column is a name plus an EType category that decides which operators and sample values
''' apply; both constructors start it as EType.String.
''' </summary>
Public Class Field
    Private _Type As EType
    Private _Name As String
    Private _description As String

    Public Sub New(ByVal name As String)
        _Name = name
        _Type = EType.String
    End Sub


    Sub New()
        _Type = EType.String
        _Name = "field"
    End Sub
    Public ReadOnly Property Description() As String
        Get
            Return _description
        End Get
    End Property
    <Xml.Serialization.XmlAttribute()> _
    Public Property Type() As EType
        Get
            Return _Type
        End Get
        Set(ByVal Value As EType)
            _Type = Value
        End Set
    End Property
    <Xml.Serialization.XmlAttribute()> _
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal Value As String)
            _Name = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing for an empty view name, which VB string equality also treats Nothing as.
    ''' Returns an empty list when GetSQLData gives no DataSet, and otherwise one Field per column
    ''' in the order the query returns them. The view name is quote-escaped because it sits inside a
    ''' string literal.
    ''' </summary>
    Public Shared Function GetFields(ByVal ViewName As String) As List(Of Field)
        If ViewName = String.Empty Then Return Nothing
        Dim fieldList As New List(Of Field)
        Dim sQuery As String = String.Format(" SELECT COLUMN_NAME, DATA_TYPE   FROM INFORMATION_SCHEMA.COLUMNS WHERE  INFORMATION_SCHEMA.COLUMNS.TABLE_NAME = '{0}' ", Filter.SqlText(ViewName))
        Dim data As DataSet = Reports.DbSetting.GetSQLData(sQuery, "")
        Dim lField As Field, dataType As String
        If Not data Is Nothing Then
            For Each row As DataRow In data.Tables(0).Rows()
                lField = New Field(row(0).ToString)
                dataType = row(1).ToString

                ' bit maps to Boolean, and smalldatetime or datetime to Date. int, float, real and
                ' tinyint map to Numeric, and ntext or text to Text. image in any letter case maps
                ' to Image, and every other type, such as varchar or decimal, falls through to
                ' String.
                If dataType = "bit" Then
                    lField.Type = EType.Boolean
                ElseIf dataType = "smalldatetime" OrElse dataType = "datetime" Then
                    lField.Type = EType.Date
                ElseIf dataType = "int" OrElse dataType = "float" _
                        OrElse dataType = "real" OrElse dataType = "tinyint" Then
                    lField.Type = EType.Numeric
                ElseIf dataType = "ntext" OrElse dataType = "text" Then
                    lField.Type = EType.Text
                ElseIf String.Equals(dataType, "Image", System.StringComparison.OrdinalIgnoreCase) Then
                    lField.Type = EType.Image
                Else
                    lField.Type = EType.String
                End If
                fieldList.Add(lField)
            Next
        End If
        Return fieldList
    End Function
    ''' <summary>
    ''' Swaps the item at fieldIndex with the one before it; indexes outside 1 to Count-1 do
    ''' nothing. nowyIndex trails i by one, so at the match it equals fieldIndex-1. For example,
    ''' [A,B,C] with fieldIndex 2 removes C and inserts it at 1, giving [A,C,B].
    ''' </summary>
    Public Shared Sub MoveItemUp(ByVal fields As List(Of Field), ByVal fieldIndex As Integer)

        If fieldIndex > 0 AndAlso fieldIndex <= fields.Count - 1 Then

            'get the item you want to move
            Dim podniesionyObiekt As Field
            Dim nowyIndex As Integer = 0
            podniesionyObiekt = fields.Item(fieldIndex)

            For i As Integer = 1 To fields.Count - 1
                If i.Equals(fieldIndex) Then
                    fields.Remove(podniesionyObiekt)
                    fields.Insert(nowyIndex, podniesionyObiekt)
                    Return
                End If
                nowyIndex += 1
            Next


        End If


    End Sub
    ''' <summary>
    ''' Valid indexes are 0 to Count-2, and nowyIndex leads i by one, so the item lands at
    ''' fieldIndex+1. For example, [A,B,C] with fieldIndex 0 removes A, leaving [B,C], then inserts
    ''' at 1, giving [B,A,C].
    ''' </summary>
    Public Shared Sub MoveItemDown(ByVal fields As List(Of Field), ByVal fieldIndex As Integer)

        If fieldIndex > -1 AndAlso fieldIndex < fields.Count - 1 Then

            'get the item you want to move
            Dim podniesionyObiekt As Field
            Dim nowyIndex As Integer = 1
            podniesionyObiekt = fields.Item(fieldIndex)

            For i As Integer = 0 To fields.Count - 2
                If i.Equals(fieldIndex) Then
                    fields.Remove(podniesionyObiekt)
                    fields.Insert(nowyIndex, podniesionyObiekt)
                    Return
                End If
                nowyIndex += 1
            Next


        End If


    End Sub
    Public Shared Sub SortAlphabetically(ByRef fields As List(Of Field))
        fields.Sort(AddressOf Compare)
    End Sub
    ''' <summary>
    ''' For descending order, sorts ascending and then copies the items backwards into an array. The
    ''' list's contents are then replaced from that array, so the caller keeps the same list object;
    ''' sorted [A,B,C] becomes [C,B,A].
    ''' </summary>
    Public Shared Sub SortAlphabetically(ByRef fields As List(Of Field), ByVal desc As Boolean)
        If desc Then
            fields.Sort(AddressOf Compare)

            Dim reversed(fields.Count - 1) As Field
            Dim j As Integer = 0

            For i As Integer = fields.Count - 1 To 0 Step -1
                reversed(j) = fields.Item(i)
                j = j + 1
            Next

            fields.RemoveRange(0, fields.Count)
            fields.AddRange(reversed)
        Else
            SortAlphabetically(fields)
        End If

    End Sub

    Private Shared Function Compare(ByVal first As Field, ByVal f As Field) As Integer
        Return first.Name.CompareTo(f.Name)
    End Function

    ''' <summary>
    ''' Doubles each closing bracket so a name can sit inside [ ] in SQL; a]b becomes [a]]b], and
    ''' Nothing passes through as Nothing.
    ''' </summary>
    Private Shared Function SqlName(ByVal value As String) As String
        If value Is Nothing Then Return Nothing
        Return value.Replace("]", "]]")
    End Function

    ''' <summary>
    ''' Boolean returns the pair true/false, which are the strings Filter.BoolValue recognises. Text
    ''' and Image return a single notice, and String, Numeric and Date return up to 30 distinct
    ''' values read from the view. Any other type returns Nothing.
    ''' </summary>
    Public Shared Function GetProbableValues(ByVal field As Field, ByVal viewName As String) As String()
        Select Case field.Type
            Case EType.Boolean
                Return New String() {"true", "false"}
            Case EType.Text, EType.Image
                Return New String() {"N/A for data type Text"}
            Case EType.String, EType.Numeric, EType.Date

                Try
                    ' The 30 slots match TOP 30; the slots no row fills are dropped (a list
                    ' takes no Nothing item), and a database null becomes an empty string.
                    Dim values(29) As String
                    Dim query As String = String.Concat("SELECT DISTINCT TOP ", 30.ToString, " [", SqlName(field.Name), "] FROM [", SqlName(viewName), "]")
                    ' With the user restriction alone, the WHERE clause tests [hidden Username];
                    ' with the branch restriction alone, it tests [hidden Branch]; with both, the
                    ' two tests are joined by AND. Each value is quote-escaped as a literal.
                    If Reports.RestrictToBranchOnly Or Reports.RestrictToUserOnly Then
                        Dim builder As New System.Text.StringBuilder(query)
                        builder.Append(" WHERE ")
                        If Reports.RestrictToUserOnly Then
                            builder.Append(" [hidden Username] = '").Append(Filter.SqlText(Reports.UserName)).Append("' ")
                            If Reports.RestrictToBranchOnly Then
                                builder.AppendLine()
                                builder.Append("AND [hidden Branch] = '").Append(Filter.SqlText(Reports.Branch)).Append("' ")
                            End If
                        Else
                            builder.Append(" [hidden Branch] = '").Append(Filter.SqlText(Reports.Branch)).Append("'")
                        End If
                        builder.AppendLine()
                        query = builder.ToString

                    End If
                    Dim data As DataSet = Reports.DbSetting.GetSQLData(query, "")
                    Dim idx As Integer = 0
                    For Each row As DataRow In data.Tables(0).Rows
                        values(idx) = row(0).ToString
                        idx += 1
                    Next
                    ' Shrinks the array to the rows actually read; with no rows idx is 0, and
                    ' ReDim to -1 yields an empty array rather than Nothing.
                    ReDim Preserve values(idx - 1)

                    Return values
                Catch ex As Exception
                    ' Any failure, including a missing DataSet, is rewrapped as a plain Exception
                    ' carrying the original's full text, so callers cannot catch it by the
                    ' original type.
                    Throw New Exception(ex.ToString())
                End Try

            Case Else
                Return Nothing
        End Select
    End Function
End Class
''' <summary>
''' GetFields hands out the live inner list, so changes made through it show up in this object.
''' </summary>
Public Class Fields

    Private _fields As New List(Of Field)

    Public Sub Add(ByVal Field As Field)
        _fields.Add(Field)
    End Sub

    Public Sub Add(ByVal Field() As Field)
        _fields.AddRange(Field)
    End Sub

    Public Sub Remove(ByVal Field As Field)
        _fields.Remove(Field)
    End Sub

    Public ReadOnly Property GetFields() As List(Of Field)
        Get
            Return _fields
        End Get
    End Property

    Public Sub Clear()
        _fields.Clear()
    End Sub

End Class
End Namespace
