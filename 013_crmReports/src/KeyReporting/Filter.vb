' Models report filter conditions and renders them as display text and SQL WHERE fragments. A
' Filter holds a column name, an operator label, a criteria string and the logical operator
' joining it to the previous condition. The helper methods can store manual display and SQL text,
' which then takes precedence in DisplayString and DisplaySQLString. Operator labels are plain
' strings, so GetOperators, GetOperator and DisplaySQLString must spell them identically. Filters
' keeps an ordered list and stamps logical operators onto it whenever GetFilters is read.
Imports System.Text
Namespace KeyReporting
<Serializable()> _
Public Class Filter

#Region "Data"
    Private _FilterCriteria As String
    Private _Operator As String
    Private _FieldName As String
    Private _IsDirty As Boolean
    Private _LogicalOperator As ELogicalOperator

    ''' <summary>
    ''' When these are non-empty, they replace the generated text in DisplayString and
    ''' DisplaySQLString; an unset Nothing counts as empty in VB comparison.
    ''' </summary>
    Private _ManualDisplayValue As String
    Private _ManualSQLValue As String
#End Region

#Region "Methods"

    ''' <summary>
    ''' The text is the logical operator (omitted when NONE) followed by either the manual display
    ''' text or the field, operator label and criteria, each with a trailing space. For example, AND
    ''' with Name, Equals and Smith gives "AND Name Equals Smith ".
    ''' </summary>
    Public ReadOnly Property DisplayString() As String
        Get
            Dim sb As New System.Text.StringBuilder

            'add logical operator if not first criteria to add
            If _LogicalOperator <> ELogicalOperator.NONE Then
                sb.Append(_LogicalOperator.ToString).Append(" ")
            End If
            'IF MANUAL VALUE ENTERED THEN USE THAT
            If _ManualDisplayValue <> "" Then
                sb.Append(_ManualDisplayValue)
                Return sb.ToString
            End If

            sb.Append(_FieldName).Append(" ")
            sb.Append(_Operator).Append(" ")
            sb.Append(_FilterCriteria).Append(" ")

            Return sb.ToString
        End Get
    End Property
    <Xml.Serialization.XmlAttribute()> _
    Public Property FieldName() As String
        Get
            Return _FieldName
        End Get
        Set(ByVal Value As String)
            _FieldName = Value
        End Set
    End Property
    <Xml.Serialization.XmlAttribute()> _
    Public Property FilterCriteria() As String
        Get
            Return _FilterCriteria
        End Get
        Set(ByVal Value As String)
            ' Date-like input is parsed, formatted with the current culture's short date pattern,
            ' stripped of dashes and given a midnight time. A yyyy-MM-dd pattern therefore yields
            ' yyyyMMdd 00:00:00. The constructor and BoolValue write _FilterCriteria directly and
            ' skip this step.
            If IsDate(Value) Then
                Dim Dt As Date = DateTime.Parse(Value)
                _FilterCriteria = Dt.ToShortDateString.Replace("-", "") & " 00:00:00"
            Else
                _FilterCriteria = Value
            End If

        End Set
    End Property
    <Xml.Serialization.XmlAttribute()> _
    Public Property [Operator]() As String
        Get
            Return _Operator
        End Get
        Set(ByVal Value As String)
            _Operator = Value
        End Set
    End Property
    <Xml.Serialization.XmlAttribute()> _
    Public Property Logical_Operator() As ELogicalOperator
        Get
            Return _LogicalOperator
        End Get
        Set(ByVal Value As ELogicalOperator)
            _LogicalOperator = Value
        End Set
    End Property
    Public Property ManualDisplayValue() As String
        Get
            Return _ManualDisplayValue
        End Get
        Set(ByVal Value As String)
            _ManualDisplayValue = Value
        End Set
    End Property
    Public Property ManualSQLValue() As String
        Get
            Return _ManualSQLValue
        End Get
        Set(ByVal Value As String)
            _ManualSQLValue = Value
        End Set
    End Property

#End Region

#Region "Constructors"

    Public Sub New(ByVal FilterCriteria As String, ByVal [Operator] As String, ByVal Fieldname As String)
        _FilterCriteria = FilterCriteria
        _Operator = [Operator]
        _FieldName = Fieldname
    End Sub

    ''' <summary>
    ''' Builds "[field] op value", where the field is bracket-escaped, the operator comes from
    ''' GetOperator, and the value is quote-escaped and shaped by the label. For example, Equals,
    ''' Name and O'Brien give [Name] = 'O''Brien'. The Between label has no case here, so it depends
    ''' on SqlBetween having set the manual SQL.
    ''' </summary>
    Public Function DisplaySQLString() As String
        If _ManualSQLValue <> "" Then Return ManualSQLValue
        Dim builder As New StringBuilder
        Dim words() As String
        builder.Append("[").Append(SqlName(_FieldName)).Append("] ")
        builder.Append(GetOperator).Append(" ")
        Select Case _Operator
            Case "Comma seperated list of"

                ' Splitting after escaping keeps every item quoted; spaces after commas stay in
                ' the values, so "a, b" becomes IN ('a',' b').
                If _FilterCriteria.Contains(",") Then

                    words = SqlText(_FilterCriteria).Split(","c)

                    builder.Append("('")
                    builder.Append(String.Join("','", words))
                    builder.Append("')")
                    Return builder.ToString
                End If

                builder.Append("('")
                builder.Append(SqlText(_FilterCriteria))
                builder.Append("')")
            Case "Contains"
                builder.Append("'%")
                builder.Append(SqlText(_FilterCriteria))
                builder.Append("%'")
            Case "Begins with"
                builder.Append("'")
                builder.Append(SqlText(_FilterCriteria))
                builder.Append("%'")
            Case Else
                builder.Append("'")
                builder.Append(SqlText(_FilterCriteria))
                builder.Append("'")
        End Select

        Return builder.ToString()
    End Function
    ''' <summary>
    ''' Two dates give a BETWEEN on yyyyMMdd midnight literals, displayed as short dates. Otherwise
    ''' both values lose their dashes, are quote-escaped and are compared as text, so 10 and 20 give
    ''' ([Amount] BETWEEN '10' AND '20' ).
    ''' </summary>
    Public Sub SqlBetween(ByVal Value1 As String, ByVal Value2 As String)
        If IsDate(Value1) AndAlso IsDate(Value2) Then
            Dim dtLower As Date = DateTime.Parse(Value1)
            Dim dtHigher As Date = DateTime.Parse(Value2)

            _ManualSQLValue = String.Format("([{0}] BETWEEN '{1} 00:00:00' AND '{2} 00:00:00' )", SqlName(_FieldName), DatePart(Value1), DatePart(Value2))
            _ManualDisplayValue = String.Format("{0} BETWEEN '{1}' AND '{2}' ", _FieldName, dtLower.ToShortDateString, dtHigher.ToShortDateString)
            Return
        End If
        _ManualSQLValue = String.Format("([{0}] BETWEEN '{1}' AND '{2}' )", SqlName(_FieldName), SqlText(Value1.Replace("-", "")), SqlText(Value2.Replace("-", "")))
        _ManualDisplayValue = String.Format("{0} BETWEEN '{1}' AND '{2}' ", _FieldName, Value1, Value2)
    End Sub
    ''' <summary>
    ''' Compares month, day and year separately with the same SQL operator, joined by AND and using
    ''' unpadded numbers. Month 3, day 7 gives DatePart(month,[f]) = '3' AND DatePart(day,[f]) = '7'
    ''' …; DateTime.Parse throws on unreadable text.
    ''' </summary>
    Public Sub DatePartEquality(ByVal DateString As String)
        Dim dt As DateTime = DateTime.Parse(DateString)
        _ManualSQLValue = String.Format("(DatePart(month,[{0}]) {1} '{2}' AND DatePart(day,[{0}]) {1} '{3}' AND DatePart(year,[{0}]) {1} '{4}' )", SqlName(_FieldName), GetOperator(), _
                                        dt.Month, dt.Day, dt.Year)
        _ManualDisplayValue = String.Format("{0} {1} '{2}'", _FieldName, _Operator, dt.ToShortDateString)

    End Sub

    ''' <summary>
    ''' Compares the column with the parsed date as a yyyyMMdd literal; the display shows the SQL
    ''' symbol, such as &gt;, instead of the label.
    ''' </summary>
    Public Sub DateQuery(ByVal DateString As String)
        Dim dt As DateTime = DateTime.Parse(DateString)
        _ManualSQLValue = String.Format("[{0}] {1} '{2}'", SqlName(_FieldName), GetOperator, DatePart(DateString))
        _ManualDisplayValue = String.Format("{0} {1} '{2}'", _FieldName, GetOperator, dt.ToShortDateString)
    End Sub
    ''' <summary>
    ''' Compares one SQL Server DATEPART component, named by the DatePart argument such as month,
    ''' with the escaped value; the display text puts the field before the part name.
    ''' </summary>
    Public Sub DatePart(ByVal Value As String, ByVal DatePart As String)
        _ManualSQLValue = String.Format("DatePart({0},[{1}]) {2} '{3}' ", DatePart, SqlName(_FieldName), GetOperator, SqlText(Value))
        _ManualDisplayValue = String.Format("{1} {0}  {2} {3}", DatePart, _FieldName, GetOperator, Value)
    End Sub
    ''' <summary>
    ''' Maps true to 1, false to 0 and any other text to an empty string, storing the result as the
    ''' criteria. Only the display text is set manually, so DisplaySQLString still builds the
    ''' clause, for example [Active] = '1' for Equals.
    ''' </summary>
    Public Sub BoolValue(ByVal Value As String)
        Dim dbValue As String = String.Empty
        If Value = "true" Then dbValue = "1"
        If Value = "false" Then dbValue = "0"
        Me._FilterCriteria = dbValue
        _ManualDisplayValue = String.Format("{0} {1} {2} ", _FieldName, _Operator, Value)
    End Sub
    ''' <summary>
    ''' Parses with the current culture and reformats as yyyyMMdd, the unseparated form SQL Server
    ''' reads regardless of its language setting.
    ''' </summary>
    Friend Function DatePart(ByVal DateString As String) As String
        Return String.Format("{0}", DateTime.Parse(DateString).ToString("yyyyMMdd"))
    End Function
    ''' <summary>
    ''' Any unmatched label, including Contains, Begins with, Between or Nothing, becomes Like,
    ''' which is what makes the % wildcards in DisplaySQLString work.
    ''' </summary>
    Friend Function GetOperator() As String
        Select Case _Operator
            Case "Equals"
                Return "="
            Case "Not Equals"
                Return " <> "
            Case "Less Than"
                Return "<"
            Case "Greater Than"
                Return ">"
            Case "Comma seperated list of"
                Return "IN"
            Case Else
                Return "Like"
        End Select
    End Function

    ''' <summary>
    ''' Doubles single quotes so text can sit inside a '...' literal; it is Friend so that Field can
    ''' escape view names and user values with it.
    ''' </summary>
    Friend Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return Nothing
        Return value.Replace("'", "''")
    End Function

    Private Shared Function SqlName(ByVal value As String) As String
        If value Is Nothing Then Return Nothing
        Return value.Replace("]", "]]")
    End Function

    Public Sub New()

    End Sub

    Public Overrides Function ToString() As String
        Return DisplayString
    End Function

    ''' <summary>
    ''' Text, Image and any other type get an empty array. Date offers a comma list but not Between,
    ''' and Numeric offers Between but not a comma list.
    ''' </summary>
    Public Shared Function GetOperators(ByVal Type As EType) As String()
        Dim operators As New List(Of String)
        Select Case Type
            Case EType.Boolean
                With operators
                    .Add("Equals")
                    .Add("Not Equals")
                End With
            Case EType.Numeric
                With operators
                    .Add("Equals")
                    .Add("Not Equals")
                    .Add("Less Than")
                    .Add("Greater Than")
                    .Add("Between")
                End With
            Case EType.Date
                With operators
                    .Add("Equals")
                    .Add("Not Equals")
                    .Add("Less Than")
                    .Add("Greater Than")
                    .Add("Comma seperated list of")
                End With
            Case EType.String
                With operators
                    .Add("Equals")
                    .Add("Not Equals")
                    .Add("Begins with")
                    .Add("Contains")
                    .Add("Comma seperated list of")
                End With
        End Select
        Return operators.ToArray
    End Function

#End Region

End Class

''' <summary>
''' IsDirty is set by Add and Remove, while Clear leaves it as it is.
''' </summary>
<Serializable()> _
Public Class Filters


#Region "Data"
    Private _Filters As List(Of Filter)
    Private _LogicalOperator As ELogicalOperator
    Private _IsDirty As Boolean
#End Region

#Region "Methods"

    Public ReadOnly Property IsDirty() As Boolean
        Get
            Return _IsDirty
        End Get
    End Property
    Public Property Logical_Operator() As ELogicalOperator
        Get
            Return _LogicalOperator
        End Get
        Set(ByVal Value As ELogicalOperator)
            _LogicalOperator = Value
        End Set
    End Property
    Public Sub Add(ByVal Filter As Filter)
        _Filters.Add(Filter)
        _IsDirty = True
    End Sub
    Public Sub Add(ByVal Filter() As Filter)
        _Filters.AddRange(Filter)
        _IsDirty = True
    End Sub
    Public Sub Remove(ByVal Filter As Filter)
        _Filters.Remove(Filter)
        _IsDirty = True
    End Sub
    Public Sub Clear()
        _Filters.Clear()
    End Sub
    ''' <summary>
    ''' Reading this property changes the filters: the first gets NONE so its display has no leading
    ''' operator, and each later one gets this collection's operator, replacing its own. The live
    ''' list is returned.
    ''' </summary>
    Public ReadOnly Property GetFilters() As List(Of Filter)
        Get
            'handle the logical operator
            Dim first As Boolean = True
            For Each filtr As Filter In _Filters
                If first Then
                    filtr.Logical_Operator = ELogicalOperator.NONE
                    first = False
                Else
                    filtr.Logical_Operator = _LogicalOperator
                End If
            Next
            Return _Filters
        End Get
    End Property
#End Region

#Region "Constructors"
    Sub New()
        _Filters = New List(Of Filter)
    End Sub

#End Region

End Class
End Namespace
