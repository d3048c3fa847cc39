Imports System.Windows.Forms

''' <summary>
''' The panel DateFilter and TextFilter show for a column: their filter rows in FilterControl above
''' Filter, Clear all and Cancel buttons, whose clicks it raises as events.
''' </summary>
Public Class FilterSortUserControl
    Inherits UserControl

    Public Event FilterClick(ByVal Sender As Object, ByVal e As EventArgs)
    Public Event ClearAllClick(ByVal Sender As Object, ByVal e As EventArgs)
    Public Event CancelClick(ByVal Sender As Object, ByVal e As EventArgs)

    Private ReadOnly m_FilterControl As New Filtercontrol

    Public Sub New()
        Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .AutoSize = True, .FlowDirection = FlowDirection.RightToLeft}
        Dim cancel As New Button With {.Text = "Cancel"}
        Dim clearAll As New Button With {.Text = "Clear all"}
        Dim filter As New Button With {.Text = "Filter"}
        AddHandler cancel.Click, Sub(s, e) RaiseEvent CancelClick(Me, e)
        AddHandler clearAll.Click, Sub(s, e) RaiseEvent ClearAllClick(Me, e)
        AddHandler filter.Click, Sub(s, e) RaiseEvent FilterClick(Me, e)
        buttons.Controls.AddRange(New Control() {cancel, clearAll, filter})
        Controls.Add(m_FilterControl)
        Controls.Add(buttons)
    End Sub

    Public ReadOnly Property FilterControl() As Filtercontrol
        Get
            Return m_FilterControl
        End Get
    End Property
End Class

''' <summary>
''' A caption over rows of filter controls: each row holds the condition control and the text box
''' whose text is the value filtered on.
''' </summary>
Public Class Filtercontrol
    Inherits UserControl

    Private ReadOnly m_ColumnDefinitionsLabel As New Label With {.Dock = DockStyle.Top, .AutoSize = True}
    Private ReadOnly m_Rows As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .AutoSize = True}

    Public Sub New()
        Controls.Add(m_Rows)
        Controls.Add(m_ColumnDefinitionsLabel)
    End Sub

    Public ReadOnly Property ColumnDefinitionsLabel() As Label
        Get
            Return m_ColumnDefinitionsLabel
        End Get
    End Property

    ''' <summary>
    ''' Adds a row with the control and its value box (a new one when none is given) and returns the
    ''' value box.
    ''' </summary>
    Public Function addFilterControl(ByVal condition As Control, Optional ByVal valueBox As TextBox = Nothing) As TextBox
        If valueBox Is Nothing Then valueBox = New TextBox With {.Dock = DockStyle.Fill}
        m_Rows.Controls.Add(condition, 0, m_Rows.RowCount)
        m_Rows.Controls.Add(valueBox, 1, m_Rows.RowCount)
        m_Rows.RowCount += 1
        Return valueBox
    End Function
End Class
