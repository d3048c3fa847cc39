' Builds a date filter panel for one DataGrid column and applies the chosen comparison as a
' DataView RowFilter. The constructor creates the FilterSortUserControl with a condition combo and
' a DateTimePicker. Clicking Filter copies the combo choice and the picked date into m_conditions
' and m_dateValue. applyFilter then writes a comparison filter to the list behind the grid's
' CurrencyManager. The DataGrid property must be set before Filter or Clear All has any effect.
Imports System.Windows.Forms
Public Enum ComparisonConditions

    ''' <summary>
    ''' less than
    ''' </summary>
    less

    ''' <summary>
    ''' less than or equal
    ''' </summary>
    less_or_eq


    ''' <summary>
    ''' more than
    ''' </summary>
    more


    ''' <summary>
    ''' more than or equal
    ''' </summary>
    more_or_eq

    ''' <summary>
    ''' not equal
    ''' </summary>
    not_equal

    ''' <summary>
    ''' equal
    ''' </summary>
    equal
End Enum



Public Class DateFilter
    ''' <summary>
    ''' Supplies the MappingName used as the column in the filter text.
    ''' </summary>
    Private m_Column As DataGridTextBoxColumn
    Private m_conditions As ComparisonConditions
    Private m_dateValue As Date
    Private WithEvents m_DateSearch As DateTimePicker


    ''' <summary>
    ''' Names become combo items in declaration order with underscores replaced by spaces, so each
    ''' value equals its item's index, which setConditions relies on; item 1, for example, is "More
    ''' than the selected date".
    ''' </summary>
    Public Enum dateConditionsDisplayStrings


        SELECT_DATE = 0

        More_than_the_selected_date = 1

        More_than_or_equal_to_the_selected_date = 2


        Equal_to_the_selected_date = 3


        Less_than_or_equal_to_the_selected_date = 4


        Less_than_the_selected_date = 5


        Not_equal_to_the_selected_date = 6

    End Enum

    Sub New(ByVal DateClumn1 As DataGridTextBoxColumn)

        m_Column = DateClumn1

        initialiseFilterSortUserContorl()
    End Sub

#Region "filter sort usr control handlers "

    Private WithEvents m_ConditionSelectedText As TextBox


    Private WithEvents m_conditionCombo As Windows.Forms.ComboBox
    Private WithEvents m_filterSortControl As FilterSortUserControl
    Private WithEvents m_filterControl As Filtercontrol

    Private Sub initialiseFilterSortUserContorl()

        m_filterSortControl = New FilterSortUserControl()
        m_filterControl = m_filterSortControl.FilterControl
        With m_filterControl

            .Padding = New System.Windows.Forms.Padding(2)
            .Dock = System.Windows.Forms.DockStyle.Fill

            .ColumnDefinitionsLabel.Text = "Column definition"
        End With


        m_conditionCombo = New System.Windows.Forms.ComboBox

        With m_conditionCombo

            .Dock = System.Windows.Forms.DockStyle.Fill
            .Location = New System.Drawing.Point(0, 20)
            .Cursor = Cursors.Hand

            .DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            .FormattingEnabled = True

        End With


        Dim l_ValueTextBox As New System.Windows.Forms.TextBox


        With l_ValueTextBox
            .TabIndex = 13

            .Dock = System.Windows.Forms.DockStyle.Fill


        End With


        Dim s As Array = System.Enum.GetNames(GetType(dateConditionsDisplayStrings))
        For Each Val As String In s
            Val = Val.Replace("_", " ")
            m_conditionCombo.Items().Add(Val)
        Next


        m_ConditionSelectedText = m_filterSortControl.FilterControl.addFilterControl(m_conditionCombo)

        ' Preselects More than the selected date, so Filter works without the user first choosing
        ' a condition.
        m_conditionCombo.SelectedIndex = 1
        m_ConditionSelectedText.Text = Today.Date

        m_DateSearch = New Windows.Forms.DateTimePicker()

        m_ConditionSelectedText = m_filterSortControl.FilterControl.addFilterControl(m_DateSearch)

    End Sub

    ''' <summary>
    ''' Only hides the panel; any filter already applied stays on the view.
    ''' </summary>
    Private Sub m_filterSortControl_CancelClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles m_filterSortControl.CancelClick

        m_filterSortControl.Hide()

    End Sub

    Private Sub m_filterSortControl_ClearAllClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles m_filterSortControl.ClearAllClick

        If Not m_DataGrid Is Nothing Then
            ' An empty RowFilter removes the filter so every row shows again; the combo and picker
            ' keep their values.
            CType(CType(m_BindingManager, CurrencyManager).List, DataView).RowFilter = String.Empty
        End If

    End Sub

    Private Sub m_filterSortControl_FilterClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles m_filterSortControl.FilterClick


        setConditions()

        applyFilter()

    End Sub

    Private Sub setConditions()


        If m_conditionCombo.SelectedIndex > -1 Then

            ' SELECT DATE at index 0 matches no case, so m_conditions keeps its last value, which
            ' is less before any other choice.
            Select Case m_conditionCombo.SelectedIndex
                Case dateConditionsDisplayStrings.Less_than_the_selected_date
                    m_conditions = ComparisonConditions.less
                Case dateConditionsDisplayStrings.Less_than_or_equal_to_the_selected_date
                    m_conditions = ComparisonConditions.less_or_eq

                Case dateConditionsDisplayStrings.More_than_the_selected_date
                    m_conditions = ComparisonConditions.more

                Case dateConditionsDisplayStrings.More_than_or_equal_to_the_selected_date
                    m_conditions = ComparisonConditions.more_or_eq

                Case dateConditionsDisplayStrings.Equal_to_the_selected_date
                    m_conditions = ComparisonConditions.equal

                Case dateConditionsDisplayStrings.Not_equal_to_the_selected_date
                    m_conditions = ComparisonConditions.not_equal

            End Select


            ' The round trip through the short date string drops the time of day, so a value
            ' picked at 14:30 becomes midnight of that day.
            m_dateValue = CType(m_DateSearch.Value.ToShortDateString(), Date)

        End If

    End Sub

#End Region

    Private WithEvents m_BindingManager As BindingManagerBase


    ''' <summary>
    ''' Filled as column, operator, date, with the date in its default string form for the current
    ''' culture; with mapping name DueDate and condition more, the text starts DueDate &gt; ' and
    ''' ends with the date text and a closing quote.
    ''' </summary>
    Const construct As String = "{0} {1} '{2}'"

    Private Sub applyFilter()


        If Not m_DataGrid Is Nothing Then

            Dim s As String

            s = String.Format(construct, m_Column.MappingName, getConditionsStr, m_dateValue)

            ' The grid's source must expose a DataView through its CurrencyManager, as a DataTable
            ' or DataView does; any other list makes this cast fail.
            Dim cv As DataView = CType(CType(m_BindingManager, CurrencyManager).List, DataView)

            cv.RowFilter = s

        End If

    End Sub

    ''' <summary>
    ''' Covers all six ComparisonConditions, and m_conditions only ever holds one of them, so every
    ''' path returns an operator.
    ''' </summary>
    Private Function getConditionsStr() As String

        Select Case m_conditions

            Case ComparisonConditions.less
                Return "<"

            Case ComparisonConditions.less_or_eq
                Return "<="


            Case ComparisonConditions.more
                Return ">"

            Case ComparisonConditions.more_or_eq
                Return ">="

            Case ComparisonConditions.not_equal
                Return "<>"

            Case ComparisonConditions.equal
                Return "="

        End Select


    End Function


    Private m_DataGrid As DataGrid


    Public Property DataGrid() As DataGrid
        Get
            Return m_DataGrid
        End Get
        Set(ByVal Value As System.Windows.Forms.DataGrid)
            m_DataGrid = Value

            ' Looks up the binding manager for the grid's current DataSource, so set this after
            ' the grid has its data source; assigning Nothing throws when BindingContext is read,
            ' and a later DataSource change is not picked up until this is set again.
            m_BindingManager = m_DataGrid.BindingContext.Item(m_DataGrid.DataSource)
        End Set
    End Property


End Class
