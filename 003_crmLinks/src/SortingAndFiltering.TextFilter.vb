' Builds a text filter panel for one DataGrid column and applies a Like pattern as the DataView
' RowFilter. The constructor builds the FilterSortUserControl with a condition combo and a value
' text box. Clicking Filter reads both in setConditions. applyFilter then picks one of three
' pattern constants and writes it to the list behind the grid's CurrencyManager. Clear All
' rebuilds the panel and removes the filter.
Imports System.Windows.Forms
''' <summary>
''' Order matches the combo items Contains, Starts with, Equals, so setConditions casts
''' SelectedIndex straight to this enum.
''' </summary>
Public Enum StringComparisonConditions
    Conatins
    Starts_with
    Equals
End Enum


Public Class TextFilter

    Private m_Column As DataGridTextBoxColumn

    Private m_StringsearchString As String
    Private m_Comparison As StringComparisonConditions

    Public Sub New(ByVal DataGridTextBoxColumn1 As DataGridTextBoxColumn)

        m_Column = DataGridTextBoxColumn1

        initialiseFilterSortUserContorl()

    End Sub


#Region "filter sort usr control handlers "

    Private WithEvents m_ConditionSelectedText As TextBox


    Private WithEvents m_conditionCombo As ComboBox
    Private WithEvents m_filterSortControl As FilterSortUserControl
    Private WithEvents m_filterControl As Filtercontrol

    Private Sub initialiseFilterSortUserContorl()

        m_filterSortControl = New FilterSortUserControl()
        m_filterControl = m_filterSortControl.FilterControl
        With m_filterControl

            .Padding = New System.Windows.Forms.Padding(2)
            .Dock = System.Windows.Forms.DockStyle.Fill

        End With


        m_conditionCombo = New System.Windows.Forms.ComboBox

        With m_conditionCombo

            .Dock = System.Windows.Forms.DockStyle.Fill
            .Location = New System.Drawing.Point(0, 20)
            .Cursor = Cursors.Hand

            .DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            .FormattingEnabled = True

            .Items.Add("Contains")
            .Items.Add("Starts with")
            .Items.Add("Equals")

            .SelectedIndex = 0

        End With

        Dim l_ValueTextBox As New System.Windows.Forms.TextBox

        l_ValueTextBox.Text = ""
        l_ValueTextBox.SelectionStart = 0
        l_ValueTextBox.SelectionLength = 120

        With l_ValueTextBox
            .TabIndex = 13

            .Dock = System.Windows.Forms.DockStyle.Fill

        End With


        ' The returned text box is the one setConditions reads the search text from.
        m_ConditionSelectedText = m_filterSortControl.FilterControl.addFilterControl(m_conditionCombo, l_ValueTextBox)

    End Sub


#Region "filter sort usr control handlers "

    Private Sub m_filterSortControl_CancelClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles m_filterSortControl.CancelClick

        m_filterSortControl.Hide()

    End Sub

    Private Sub m_filterSortControl_ClearAllClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles m_filterSortControl.ClearAllClick


        ' Creates new controls and reassigns the WithEvents fields, which moves the handlers to
        ' the new panel and resets the combo to Contains with empty search text.
        initialiseFilterSortUserContorl()
        If Not m_DataGrid Is Nothing Then
            CType(CType(m_BindingManager, CurrencyManager).List, DataView).RowFilter = ""
        End If

    End Sub

    Private Sub m_filterSortControl_FilterClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles m_filterSortControl.FilterClick

        setConditions()
        applyFilter()

    End Sub

#End Region


    Private WithEvents m_BindingManager As BindingManagerBase

    Private Sub setConditions()

        ' Doubling quotes keeps the text inside the quoted literal: O'Brien becomes O''Brien,
        ' giving ProviderName Like '%O''Brien%' for Contains. Characters such as * and % are
        ' passed through, so they act as wildcards.
        m_StringsearchString = m_ConditionSelectedText.Text.Replace("'", "''")
        m_Comparison = CType(m_conditionCombo.SelectedIndex(), StringComparisonConditions)


    End Sub

    ''' <summary>
    ''' Only placeholder {2} appears, so the mapping name and operator passed in applyFilter do not
    ''' reach the filter text; the filtered column is fixed in these strings.
    ''' </summary>
    Const constructContains As String = "ProviderName Like '%{2}%'"
    Const constructStartsWith As String = "ProviderName Like '{2}%'"
    Const constructEquals As String = "ProviderName like '{2}'"


    ''' <summary>
    ''' The search text is inserted as typed, with single quotes doubled. For example, "sollavik"
    ''' with Starts with gives "ProviderName Like 'sollavik%'".
    ''' </summary>
    Private Sub applyFilter()

        Dim s As String
        Select Case m_Comparison

            Case StringComparisonConditions.Conatins

                s = String.Format(constructContains, m_Column.MappingName, getConditionsStr, m_StringsearchString)


            Case StringComparisonConditions.Starts_with

                s = String.Format(constructStartsWith, m_Column.MappingName, getConditionsStr, m_StringsearchString)

            ' Equals uses Like with no wildcard, so the whole value must match the text.
            Case StringComparisonConditions.Equals

                s = String.Format(constructEquals, m_Column.MappingName, getConditionsStr, m_StringsearchString)

        End Select

        ' DataGrid must be set before Filter is clicked; otherwise m_BindingManager is Nothing and
        ' reading List throws. Only IndexOutOfRangeException is absorbed here, and when it occurs
        ' the previous filter stays.
        Try

            Dim cv As DataView = CType(CType(m_BindingManager, CurrencyManager).List, DataView)

            cv.RowFilter = s

        Catch ex As System.IndexOutOfRangeException

        End Try


    End Sub

    Private Function getConditionsStr() As String

        Return "like"

    End Function


    Private m_DataGrid As DataGrid

    Public Property DataGrid() As DataGrid
        Get
            Return m_DataGrid
        End Get
        Set(ByVal Value As System.Windows.Forms.DataGrid)
            m_DataGrid = Value

            m_BindingManager = m_DataGrid.BindingContext.Item(m_DataGrid.DataSource)

        End Set
    End Property


#End Region


End Class
